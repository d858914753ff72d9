/*
 * Declares the managed side of a creatable COM class whose methods all run in the COM object,
 * because the runtime forwards each extern call. Strings cross as BSTRs, and the HTMLByte buffer
 * crosses as a VARIANT. The int and bool results come back unchanged from the COM side.
 * Notifications from the object arrive through the __CHttpMain source interface, whose handlers
 * are wired up by the matching event provider and sink helper.
 */
namespace ixneLia {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("ixneLia.__CHttpMain\0\0")]
    [Guid("B222C138-706A-4B99-81B2-9A5DDDD7A10A")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class CHttpMainClass : CHttpMain, _CHttpMain, __CHttpMain_Event, _IHttpInfo {
        
        /// <summary>
        /// strLogFileName is marked Optional, so callers may leave it out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetPage([In, Optional, MarshalAs(UnmanagedType.BStr)] string strLogFileName);
        
        /// <summary>
        /// bStatusView defaults to false when the caller leaves it out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetFile([In, MarshalAs(UnmanagedType.BStr)] string strLocalPath, [In] bool bStatusView = false);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int PageView();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool UpLoad([In, MarshalAs(UnmanagedType.BStr)] string strUpFile, [In] bool bStatusView = false);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string URLEncode([In, MarshalAs(UnmanagedType.BStr)] string strMsg);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string URLDecode([In, MarshalAs(UnmanagedType.BStr)] string strEncodeMsg);
        
        /// <summary>
        /// HTMLByte is a COM property split into SpecialName accessors. The getter returns the
        /// value as a VARIANT, boxed in object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_HTMLByte();
        
        /// <summary>
        /// let_ and set_ are the COM property-put and property-put-by-reference forms. Both pass
        /// the object by ref as a VARIANT, so the COM side may also write a value back into the
        /// caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        public virtual extern void let_HTMLByte([In, MarshalAs(UnmanagedType.Struct)] ref object HTMLByte);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        public virtual extern void set_HTMLByte([In, MarshalAs(UnmanagedType.Struct)] ref object HTMLByte);
    }
}
