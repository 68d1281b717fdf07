/*
 * An exception carrying a message and an optional inner cause; the message-only constructor chains
 * to the two-argument one with a null inner exception.
 */
using DalveRia.Json;
using System;
using System.Net.Http;

namespace DalveRia
{
    public class ValderiaException : Exception
    {
        public ValderiaException(string message) : this(message, null)
        {
        }
        public ValderiaException(string message, Exception innerException) : base(message, innerException)
        { }
    }
}
