/*
 * COM interface joining _DSKNetResource and its events; through CoClass, new DalbeLioResource()
 * creates a DalbeLioResourceClass.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;

    [ComImport]
    [CoClass(typeof(DalbeLioResourceClass))]
    [Guid("C3056405-4760-419D-8217-B1721E52B441")]
    public interface DalbeLioResource : _DSKNetResource, _DSKNetResourceEvents_Event
    {
    }
}
#pragma warning restore 1591
