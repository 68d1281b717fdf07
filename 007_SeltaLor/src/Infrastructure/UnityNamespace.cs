// The code names the Unity container by its old namespace, Microsoft.Practices.Unity; the served
// Unity 5 package keeps the same types in namespace Unity, which the project imports globally.
namespace Microsoft.Practices.Unity
{
}
