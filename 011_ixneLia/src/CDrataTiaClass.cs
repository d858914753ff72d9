/*
 * Declares a creatable COM class for managed code. The extern methods have no managed body: with
 * InternalCall and MethodCodeType.Runtime, the runtime forwards each call through COM interop to
 * the underlying object. Events for this class come through the __CDrataTia source interface named
 * in ComSourceInterfaces.
 */
namespace ixneLia {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Managed view of the CDrataTia COM class; OnMessage events arrive through the named source
    /// interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("ixneLia.__CDrataTia\0\0")]
    [Guid("7ACDC5A7-F22E-4C59-AE69-956F390FBCC3")]
    [ComImport()]
    public class CDrataTiaClass : CDrataTia, _CDrataTia, __CDrataTia_Event {
        
        /// <summary>
        /// These DispIds are what IDispatch uses to reach each member, so they must match the COM
        /// type library's dispatch IDs. Changing one would send late-bound calls to the wrong
        /// member or to none.
        /// </summary>
        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DrataTiaLoadHTML();
        
        [DispId(1610809357)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DrataTiaUnLoad();
        
        [DispId(1610809358)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool DrataTiaInit();
        
        [DispId(1610809359)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool DrataTiaConnect();
    }
}
