/*
 * Marks any code element with one caption string, read back through Caption; at most one may be
 * applied per element, and derived types inherit it.
 */
using System;
using System.Linq;

namespace DalveRia.Json
{
    [AttributeUsage(AttributeTargets.All, Inherited = true, AllowMultiple = false)]
    class CaptionAttribute : Attribute
    {
        string caption;
        public string Caption
        {
            get
            {
                return caption;
            }

            set
            {
                caption = value;
            }
        }

        public CaptionAttribute(string caption)
        {
            this.Caption = caption;
        }
    }
}
