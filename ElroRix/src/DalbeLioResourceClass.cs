/*
 * Exposes a creatable, licensed COM control as a .NET class whose members have no managed body, so
 * the runtime forwards each call to the COM object identified by the class GUID. Every method
 * except AboutBox takes names as BSTRs and hands its int result straight back to the caller rather
 * than raising an exception. The Enum methods return their data through a by-ref VARIANT, so the
 * caller's object is replaced by whatever the control writes. Events arrive through the source
 * interface named in ComSourceInterfaces.
 */
#pragma warning disable 1591

namespace ElroRix
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// ComImport with ClassInterfaceType.None means new on this class creates the object through
    /// COM and no class interface is generated, so callers reach members through the implemented
    /// interfaces or through the class itself.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("ElroRix._DSKNetResourceEvents\0\0")]
    [Guid("61251370-92BF-4A0E-8236-5904AC6FC9F2")]
    public class DalbeLioResourceClass : _DSKNetResource, DalbeLioResource, _DSKNetResourceEvents_Event
    {
        /// <summary>
        /// The ref VARIANT goes both ways: a value set before the call reaches the control, and
        /// afterwards the object holds what the control returned, which may be a different type
        /// than was passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern int NetConnectionEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strQualifier, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetConnectionInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern int NetFileClose([MarshalAs(UnmanagedType.BStr)][In] string strServerName, int dwFileId);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern int NetFileEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strUserName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetFileInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern int NetSessionDel([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strClientName, short nSessionId);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern int NetSessionEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strUserName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetSessionInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern int NetShareDel([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.BStr)][In] string strNetName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern int NetShareEnum([MarshalAs(UnmanagedType.BStr)][In] string strServerName, [MarshalAs(UnmanagedType.Struct)] ref object pvarNetShareInfo);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern int NetRemoteSharedResourceClose([MarshalAs(UnmanagedType.BStr)][In] string strResourceName, short bForce);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern int NetRemoteSharedResourceEnum([MarshalAs(UnmanagedType.Struct)] ref object pvarRemoteSharedResourceInfo);

        /// <summary>
        /// DispId -552 is the standard about-box identifier that containers invoke to show a
        /// control's About dialog, and unlike the other members it returns nothing to check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
    }
}
#pragma warning restore 1591
