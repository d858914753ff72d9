namespace ixneLia
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Properties use DispIds in the 0x4003xxxx range and methods use 0x6003xxxx. Late-bound
    /// callers resolve members by these ids, so each one must match the component's type library
    /// exactly.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), Guid("8E2B30C6-A571-452A-A125-FEDC8EE1F987")]
    public interface IHttpInfo___v0
    {
        [DispId(0x40030000)]
        string Host { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030000)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030000)] set; }
        [DispId(0x40030001)]
        string File { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030001)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030001)] set; }
        [DispId(0x40030002)]
        bool IsPost { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030002)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030002)] set; }
        [DispId(0x40030003)]
        string MethodType { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030003)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030003)] set; }
        [DispId(0x40030004)]
        int lPort { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030004)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030004)] set; }
        [DispId(0x40030005)]
        bool IsSecure { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030005)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030005)] set; }
        [DispId(0x40030006)]
        string GetData { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030006)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030006)] set; }
        [DispId(0x40030007)]
        string PostData { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030007)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030007)] set; }
        [DispId(0x40030008)]
        short NetMode { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030008)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030008)] set; }
        [DispId(0x40030009)]
        int ErrorNumber { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030009)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030009)] set; }
        [DispId(0x4003000A)]
        string ErrorMessage { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000A)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000A)] set; }
        [DispId(0x4003000B)]
        bool IsStop { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000B)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000B)] set; }
        [DispId(0x4003000C)]
        string HTMLSource { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000C)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000C)] set; }
        [DispId(0x4003000D)]
        string HTMLHeader { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000D)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000D)] set; }
        [DispId(0x4003000E)]
        string HTMLCookies { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000E)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000E)] set; }
        [DispId(0x4003000F)]
        bool IsStatusView { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000F)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4003000F)] set; }
        [DispId(0x40030010)]
        string DownLoadPath { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030010)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030010)] set; }
        [DispId(0x40030011)]
        bool IsUTF8 { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030011)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030011)] set; }
        [DispId(0x60030000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetPage([Optional, MarshalAs(UnmanagedType.BStr), In] string strLogFileName);
        [DispId(0x60030001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetFile([MarshalAs(UnmanagedType.BStr), In] string strLocalPath, [In] bool bStatusView = false);
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PageView();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        bool UpLoad([MarshalAs(UnmanagedType.BStr), In] string strUpFile, [In] bool bStatusView = false);
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030004)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string URLEncode([MarshalAs(UnmanagedType.BStr), In] string strMsg);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030005)]
        string URLDecode([MarshalAs(UnmanagedType.BStr), In] string strEncodeMsg);
        /// <summary>
        /// HTMLByte is a single property with one DispId and three accessors. let_ assigns by value
        /// and set_ assigns by reference, following COM's propput and propputref. Both are kept so
        /// either style of assignment reaches the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x40030012), SpecialName]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_HTMLByte();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName, DispId(0x40030012)]
        void let_HTMLByte([MarshalAs(UnmanagedType.Struct), In] ref object HTMLByte);
        [DispId(0x40030012)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_HTMLByte([In, MarshalAs(UnmanagedType.Struct)] ref object HTMLByte);
    }

    /// <summary>
    /// Members of a ComImport interface are bound by their position in the vtable, so the
    /// declaration order here must match the type library. Adding, removing or reordering members
    /// sends calls to the wrong native slot.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10D0), Guid("C60F843C-4F9F-486A-ABBA-402D786FA649")]
    public interface _CDrataTia
    {
        [DispId(0x6003000C)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DrataTiaLoadHTML();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000D)]
        void DrataTiaUnLoad();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000E)]
        bool DrataTiaInit();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000F)]
        bool DrataTiaConnect();
    }

    /// <summary>
    /// This interface repeats the methods of IHttpInfo___v0 with the same DispIds but without the
    /// properties, so its vtable order starts with GetPage.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10D0), Guid("CEA80754-8C95-4CAA-A23C-012C5F76799B")]
    public interface _IHttpInfo
    {
        [DispId(0x60030000)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetPage([Optional, MarshalAs(UnmanagedType.BStr), In] string strLogFileName);
        [DispId(0x60030001)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetFile([MarshalAs(UnmanagedType.BStr), In] string strLocalPath, [In] bool bStatusView = false);
        [DispId(0x60030002)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PageView();
        [DispId(0x60030003)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool UpLoad([MarshalAs(UnmanagedType.BStr), In] string strUpFile, [In] bool bStatusView = false);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030004)]
        string URLEncode([In, MarshalAs(UnmanagedType.BStr)] string strMsg);
        [DispId(0x60030005)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string URLDecode([In, MarshalAs(UnmanagedType.BStr)] string strEncodeMsg);
        [DispId(0x40030012), SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_HTMLByte();
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40030012)]
        void let_HTMLByte([In, MarshalAs(UnmanagedType.Struct)] ref object HTMLByte);
        [DispId(0x40030012), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        void set_HTMLByte([In, MarshalAs(UnmanagedType.Struct)] ref object HTMLByte);
    }

    /// <summary>
    /// These delegates are managed-only handler types for the event sink and are hidden from COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void __CHttpMain_CompletedEventHandler();

    [ComVisible(false)]
    public delegate void __CHttpMain_DownLoadSizeEventHandler([In] double dDownSize);

    [ComVisible(false)]
    public delegate void __CHttpMain_OnErrorEventHandler();

    [ComVisible(false)]
    public delegate void __CHttpMain_OnStopedEventHandler();

    /// <summary>
    /// This is the outgoing event dispinterface. The component calls these members on the sink, so
    /// they are dispatched by DispId only and never through vtable order.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden), Guid("BD3D4C1C-F006-4BA4-80C7-2D6B86B8CE6E"), ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __CHttpMain
    {
        /// <summary>
        /// PreserveSig keeps the native signature as-is, so a failure HRESULT from the sink is not
        /// turned into a managed exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void Status([In] int lStep, [In, MarshalAs(UnmanagedType.BStr)] string strDescription);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnStoped();
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnError();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Completed();
        /// <summary>
        /// dTotalSize is a double, so sizes larger than the range of a 32-bit integer still arrive
        /// intact.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DownLoadReady([In, MarshalAs(UnmanagedType.BStr)] string strDownFileName, [In] double dTotalSize);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DownLoadSize([In] double dDownSize);
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DownLoadCompleted([In, MarshalAs(UnmanagedType.BStr)] string strDownFileName);
        /// <summary>
        /// Both strings are in/out. A handler that wants to answer the proxy prompt writes the user
        /// name and password back through these refs, and the component reads them after the call
        /// returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void SetupProxy([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pszProxyUser, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pszProxyPwd);
        /// <summary>
        /// This works like SetupProxy but answers a server login prompt. A handler that leaves the
        /// refs unchanged returns whatever values the component passed in.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetupAuthenticate([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pszUserName, [Out, In, MarshalAs(UnmanagedType.BStr)] ref string pszUserPwd);
    }

    /// <summary>
    /// This is the event dispinterface of the portal component. Each message it reports arrives as
    /// one OnMessage call carrying a BSTR.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("544814A5-E334-411B-B299-5FC66C6CA3F4"), ComImport]
    public interface __CDrataTia
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnMessage([MarshalAs(UnmanagedType.BStr), In] string strString);
    }
}
