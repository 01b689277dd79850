/*
 * Wraps a COM collection of delivery route stop objects, with every member an extern stub that the
 * runtime forwards to the coclass named by the Guid. Items go in through Add and come out through
 * Item or enumeration, each typed as the stop interface. Count, Remove and Item work on int
 * indexes whose range is set by the COM collection, not checked here. The class implements
 * IEnumerable, so a C# foreach reaches the COM enumerator through GetEnumerator and its custom
 * marshaler.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    
    
    /// <summary>
    /// Creatable COM coclass with no class interface. Its members are reached through the two
    /// listed interfaces, and foreach works through IEnumerable.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BE5ACAA2-1168-4491-A889-AD8117848C04")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVODeliveryRouteStopsClass : _clsSELTAVODeliveryRouteStops, clsSELTAVODeliveryRouteStops, System.Collections.IEnumerable
    {
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string DebugPrint();
        #endregion
        #region Methods
        /// <summary>
        /// Both selection and sequence collections are passed as interface pointers by reference.
        /// The third argument is optional with a default of false, so COM or late-bound callers
        /// that omit it send false.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        virtual public extern bool GetObjects([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        #endregion
        #region Methods
        /// <summary>
        /// Takes the route key as an In/Out int. The caller's variable may be rewritten even though
        /// it serves as the search value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        virtual public extern bool GetObjectsByRouteOID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngRouteOID);
        #endregion
        #region Methods
        /// <summary>
        /// Returns a properties collection as an interface pointer. Each call yields whatever
        /// object the COM side returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVOProperties ListProperties();
        #endregion
        #region Methods
        /// <summary>
        /// The stop is passed by reference and a stop is also returned. Both are interface
        /// pointers, so the caller can get a stop object back through either path.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809350)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVODeliveryRouteStop Add([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVODeliveryRouteStop pobjDeliveryRouteStop);
        #endregion
        #region Methods
        /// <summary>
        /// Returns an int count read live from the COM collection, so it reflects any Add or Remove
        /// made before the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        virtual public extern int Count();
        #endregion
        #region Methods
        /// <summary>
        /// Returns a short rather than a bool, and the index is In/Out. Whether indexes start at
        /// zero or one is decided by the COM collection.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        virtual public extern short Remove([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        #endregion
        #region Methods
        /// <summary>
        /// The index is passed by reference, so it too can be changed by the call. An index outside
        /// the collection's range is handled by the COM side, which may raise an error as an
        /// exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        virtual public extern VELVEVO.clsSELTAVODeliveryRouteStop Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);
        #endregion
        #region Methods
        /// <summary>
        /// DispId -4 is the standard COM DISPID_NEWENUM, and FHidden keeps it out of browsers. The
        /// EnumeratorToEnumVariantMarshaler wraps the returned IEnumVARIANT as an IEnumerator,
        /// which is what lets foreach walk the stops.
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
