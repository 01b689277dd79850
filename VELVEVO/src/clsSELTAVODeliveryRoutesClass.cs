/*
 * Wraps a COM collection of delivery route objects, with every member an extern InternalCall stub
 * forwarded to the coclass named by the Guid. Its members match the route stop collection apart
 * from the item type and the lack of a lookup by route key. Routes are added with Add, reached by
 * int index through Item and Remove, counted with Count, and walked by foreach through the
 * marshaled enumerator. The class declares no fields, so the collection contents live only in the
 * COM object.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    
    
    /// <summary>
    /// Creatable COM coclass with no class interface. IEnumerable is listed so that managed code
    /// can enumerate it directly.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C6157946-4CCB-43D7-984E-6FBEBCE8FE92")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVODeliveryRoutesClass : _clsSELTAVODeliveryRoutes, clsSELTAVODeliveryRoutes, System.Collections.IEnumerable
    {
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string DebugPrint();
        #endregion
        #region Methods
        /// <summary>
        /// Selections and sequences are interface pointers passed by reference. The optional flag
        /// defaults to false when a COM or late-bound caller leaves it out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        virtual public extern bool GetObjects([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        #endregion
        #region Methods
        /// <summary>
        /// Returns the properties collection produced by the COM object as an interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVOProperties ListProperties();
        #endregion
        #region Methods
        /// <summary>
        /// Takes and returns a route interface. Because the argument is In/Out, the caller's
        /// reference may also be replaced.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVODeliveryRoute Add([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVODeliveryRoute pobjDeliveryRoute);
        #endregion
        #region Methods
        /// <summary>
        /// The count comes straight from the COM collection on each call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        virtual public extern int Count();
        #endregion
        #region Methods
        /// <summary>
        /// The short result and In/Out index match the stop collection's Remove. The valid index
        /// range is enforced only by the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        virtual public extern short Remove([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        #endregion
        #region Methods
        /// <summary>
        /// Returns the route at the given index. A bad index surfaces as an exception from the COM
        /// call rather than as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVODeliveryRoute Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        #endregion
        #region Methods
        /// <summary>
        /// DISPID_NEWENUM (-4) marks this as the collection enumerator, and the custom marshaler
        /// turns the native IEnumVARIANT into an IEnumerator for foreach.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, " +
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50" +
            "a3a")]
        virtual public extern System.Collections.IEnumerator GetEnumerator();
        #endregion
    }
}

#pragma warning restore 1591
