/*
 * Declares the dispatch-only COM interface that DalbeLioResourceClass implements, so calls go
 * through IDispatch::Invoke with arguments packed as VARIANTs instead of through a vtable. Strings
 * are marshaled as BSTRs, by-ref objects as VARIANTs whose value can come back changed, and each
 * int result is returned as-is because of PreserveSig. FHidden marks the interface as not meant to
 * be shown in type-library browsers, and FDispatchable marks it as derived from IDispatch.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// The DispIds here must stay equal to those on DalbeLioResourceClass, because calls through
    /// IDispatch are routed by these numbers and not by the method names.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("C3056405-4760-419D-8217-B1721E52B441")]
    public interface _DSKNetResource
    {
        /// <summary>
        /// A null string argument is marshaled as a null BSTR, so how a missing server or qualifier
        /// is treated is decided entirely by the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        int NetConnectionEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strQualifier, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetConnectionInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        int NetFileClose([MarshalAs(UnmanagedType.BStr)][In] string strServerName, int dwFileId);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        int NetFileEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strUserName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetFileInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        int NetSessionDel([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strClientName, short nSessionId);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        int NetSessionEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strUserName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetSessionInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        int NetShareDel([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strNetName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        int NetShareEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetShareInfo);

        /// <summary>
        /// bForce is a 16-bit short rather than a bool, so the caller chooses the exact numeric
        /// value the control receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        int NetRemoteSharedResourceClose([MarshalAs(UnmanagedType.BStr)][In] string strResourceName, short bForce);

        /// <summary>
        /// This is the only method with no name argument, and its single ref VARIANT serves as both
        /// input and output.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        int NetRemoteSharedResourceEnum([MarshalAs(UnmanagedType.Struct)] ref object pvarRemoteSharedResourceInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
}
#pragma warning restore 1591
