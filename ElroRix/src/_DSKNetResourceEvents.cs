/*
 * Hidden, IDispatch-only COM event interface known by its GUID; it declares no event methods at
 * all.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;

    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("10AB0038-7D7B-4635-9A8A-238169C18362")]
    public interface _DSKNetResourceEvents
    {
    }
}
#pragma warning restore 1591
