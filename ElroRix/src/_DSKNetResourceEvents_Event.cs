/*
 * COM-invisible managed event interface that ComEventInterface binds to _DSKNetResourceEvents and
 * its event provider; it declares no events.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    [ComEventInterface(typeof(_DSKNetResourceEvents), typeof(_DSKNetResourceEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DSKNetResourceEvents_Event
    {
    }
}
#pragma warning restore 1591
