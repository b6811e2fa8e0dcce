/*
 * Event sink object for _DSKNetResourceEvents that only code inside this assembly can create,
 * holding a public cookie field that starts at 0.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DSKNetResourceEvents_SinkHelper : _DSKNetResourceEvents
    {
        public int m_dwCookie;
        internal _DSKNetResourceEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }
}
#pragma warning restore 1591
