// Stand-in for the part of the .NET runtime that Mono lacks: where an interface carries
// [ComEventInterface], the runtime makes the event provider that it names for the control, and adds and
// removes the control's handlers through it. Keep the provider, as the runtime keeps it on the control.
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace OLXLib.Stubs
{
    public static class ComEvents
    {
        public static T Provider<T>(object control)
        {
            var events = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
            return (T)Activator.CreateInstance(events.EventProvider,
                BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new[] { control }, null);
        }
    }
}
