/*
 * Declares five managed classes that stand in for COM coclasses, so .NET code can create them with
 * new and call their members through COM interop. Each class pairs ComImport with a Guid, so
 * constructing one asks COM for the object registered under that CLSID. Every extern InternalCall
 * method has no managed body and is routed by the runtime to the matching member of the COM
 * object. ClassInterfaceType.None exposes no extra class interface, so calls go through the
 * implemented interfaces, and DispId values identify each member for late-bound dispatch.
 * Parameters marked In and Out cross by reference in both directions.
 */
namespace VELVEVO
{

    /// <summary>
    /// ComImport plus this Guid makes new clsSELTAVOShiftClass() create the COM object registered
    /// under that CLSID, and FCanCreate marks the coclass as creatable. Creation fails at run time
    /// if no class with this CLSID is registered on the machine, so the Guid must stay in step with
    /// the registered server.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport,
        System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None),
        System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
        System.Runtime.InteropServices.Guid("8031240D-4456-42FC-A69B-5D6DCC6B351E")
    ]
    public class clsSELTAVOShiftClass : VELVEVO._clsSELTAVOShift, clsSELTAVOShift
    {
        /// <summary>
        /// plngObjId is marshalled both in and out, so the caller's int variable can hold a
        /// different value after the call if the COM side writes to it. The bool result is whatever
        /// the COM object returns; the wrapper adds no checks of its own.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809379)]
        public extern virtual bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId);
        /// <summary>
        /// With the default signature handling for COM imports, a failing HRESULT from the COM side
        /// surfaces as a COMException. It does not come back as a false return, so callers that
        /// only test the bool will not see such failures.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809380)]
        public extern virtual bool SaveObject();
        /// <summary>
        /// Takes no arguments and acts on whatever state the COM object already holds, so the
        /// object has to be set up by earlier calls on the same instance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809381)]
        public extern virtual bool RemoveObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809382)]
        public extern virtual bool RestoreObject();
        /// <summary>
        /// The bool crosses the COM boundary as a VARIANT_BOOL in both directions, so pblnDelete is
        /// both an input and a possible output. A caller must read it again after the call instead
        /// of assuming it kept the value it was given.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809383)]
        public extern virtual bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);
        /// <summary>
        /// LockObject and UnlockObject are separate calls and nothing in this wrapper pairs them. A
        /// caller that locks must call UnlockObject itself, including on paths where an exception
        /// is thrown in between.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809384)]
        public extern virtual bool LockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809385)]
        public extern virtual bool UnlockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809386)]
        public extern virtual bool ObjectIsValid();
        /// <summary>
        /// The COM side returns a BSTR, which the marshaller copies into a managed string and then
        /// frees, so the returned string does not depend on the COM object staying alive.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809387)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string DebugPrint();
        /// <summary>
        /// Returns a 32-bit int straight from the COM object, with no range or sign checks in this
        /// wrapper.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809388)]
        public extern virtual int NextTransaction();
        /// <summary>
        /// Like the other bool members, any failing HRESULT is thrown as an exception, so false and
        /// an exception are two different outcomes a caller has to handle.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809389)]
        public extern virtual bool CloseShift();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809391)]
        public extern virtual bool isChanged();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809392)]
        public extern virtual bool isDeleted();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809393)]
        public extern virtual bool isReadOnly();
        /// <summary>
        /// Returns void, so the only failure signal a caller can see is an exception raised from a
        /// failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809394)]
        public extern virtual void ReferenceObject();
        /// <summary>
        /// The Recordset crosses as a COM interface pointer by reference. The caller's rstResult
        /// variable may point at a different Recordset afterwards, and any earlier reference the
        /// caller kept may no longer match it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809395)]
        public extern virtual bool FillAShift([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstResult);
        /// <summary>
        /// pblnNewObject is in/out, so its value after the call is whatever the COM side leaves
        /// there, not necessarily what was passed in.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809398)]
        public extern virtual bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
        /// <summary>
        /// decimal is marshalled as COM CURRENCY, a 64-bit integer scaled by 10,000, so only four
        /// decimal places survive. For example, 12.5 travels as 125000, and digits beyond the
        /// fourth place are rounded away. Values beyond about ±922 trillion cannot be represented
        /// and fail to convert. Both plngObjId and pcurSales may be overwritten.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809414)]
        public extern virtual bool CalculateShiftSales([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurSales);
        /// <summary>
        /// Uses the same CURRENCY marshalling as CalculateShiftSales. The caller should pass a
        /// variable and read pcurCredits only after the call returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809415)]
        public extern virtual bool CalculateShiftCredits([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurCredits);
        /// <summary>
        /// pcurOnAccount is exchanged as CURRENCY, so a value like 0.12345 reaches the COM side as
        /// 0.1235 after rounding to four places.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809416)]
        public extern virtual bool CalculateShiftOnAccount([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurOnAccount);
        /// <summary>
        /// Follows the same id-plus-CURRENCY pattern as the other CalculateShift members, and both
        /// arguments can come back changed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809417)]
        public extern virtual bool CalculateShiftPayForPrev([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurPaidForPrev);
        /// <summary>
        /// Three CURRENCY values come back from one call. All three are decimal, so swapping
        /// pcurTermDisc, pcurChange and pcurOnAccount at a call site still compiles but silently
        /// mixes up the results. Keep the argument order exactly as declared.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809418)]
        public extern virtual bool CalculateShiftDiscountChangeOA([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurTermDisc, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurChange, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurOnAccount);
        /// <summary>
        /// The single CURRENCY output pcurOverrides is limited to four decimal places, as with the
        /// other calculation members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809419)]
        public extern virtual bool CalculateShiftOverrides([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurOverrides);
        /// <summary>
        /// Each CalculateShift member is a separate round trip to the COM object, so a caller that
        /// needs several totals makes one COM call per total, apart from
        /// CalculateShiftDiscountChangeOA, which returns three.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809420)]
        public extern virtual bool CalculateShiftChange([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)
        ] ref decimal pcurChange);
    }

    /// <summary>
    /// Coclass wrapper under its own CLSID, with the same member set as the shift wrapper for
    /// loading, saving, locking and state flags, plus a lookup by string.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport,
        System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None),
        System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
        System.Runtime.InteropServices.Guid("CB2FE2A8-1F5A-42A7-AFDD-2512757AB278")
    ]
    public class clsSELTAVOStateClass : VELVEVO._clsSELTAVOState, clsSELTAVOState
    {
        /// <summary>
        /// Takes an integer id by reference. GetObject below offers a lookup by string instead, and
        /// either one targets the same COM instance.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809354)]
        public extern virtual bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId);
        /// <summary>
        /// pstrCode crosses as a BSTR in both directions, so the caller's string may be replaced
        /// with the value the COM side writes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809355)]
        public extern virtual bool GetObject([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ] ref string pstrCode);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809356)]
        public extern virtual bool SaveObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809357)]
        public extern virtual bool RemoveObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        public extern virtual bool RestoreObject();
        /// <summary>
        /// As on the shift wrapper, pblnDelete is marshalled as a VARIANT_BOOL that the COM side
        /// can overwrite.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        public extern virtual bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        public extern virtual bool LockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public extern virtual bool UnlockObject();
        /// <summary>
        /// Returns the COM object's own verdict as a bool, and the wrapper adds nothing to it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public extern virtual bool ObjectIsValid();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809363)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string DebugPrint();
        /// <summary>
        /// isChanged, isDeleted and isReadOnly take no arguments and only report flags the COM
        /// object keeps. Each one is a separate COM call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        public extern virtual bool isChanged();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        public extern virtual bool isDeleted();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        public extern virtual bool isReadOnly();
        /// <summary>
        /// A void member, so success can only be inferred from the absence of an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        public extern virtual void ReferenceObject();
        /// <summary>
        /// The Recordset is passed as an interface reference both ways, so the variable may be
        /// reassigned by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809368)]
        public extern virtual bool FillAState([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstResult);
        /// <summary>
        /// Same in/out bool handling as SaveToBackup on the other record wrappers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809372)]
        public extern virtual bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
    }

    /// <summary>
    /// The collection wrapper also implements IEnumerable, so a foreach over an instance works
    /// through the GetEnumerator member at the end of this class.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport,
        System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None),
        System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
        System.Runtime.InteropServices.Guid("1BF62F37-DA03-48D3-9C5C-07887136F40E")
    ]
    public class clsSELTAVOStatesClass : VELVEVO._clsSELTAVOStates, clsSELTAVOStates, System.Collections.IEnumerable
    {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809346)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string DebugPrint();
        /// <summary>
        /// The first two arguments are COM collection interfaces passed by reference, so either
        /// reference may be replaced. Optional with DefaultParameterValue(false) records that
        /// pblnLoadReferenceKeys may be left out, in which case false is passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public extern virtual bool GetObjects([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref VELVEVO.clsSELTAVOSelections pcolSelections, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref VELVEVO.clsSELTAVOSequences pcolSequences, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.Optional, 
            System.Runtime.InteropServices.DefaultParameterValue(false)
        ] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// Returns a COM interface that the runtime wraps in a managed proxy. That proxy keeps the
        /// COM object alive until it is released or collected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809348)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ]
        public extern virtual VELVEVO.clsSELTAVOProperties ListProperties();
        /// <summary>
        /// Takes a clsSELTAVOState by reference and also returns one. The returned reference and
        /// the caller's pobjState can differ after the call, so use the one the code relies on
        /// consistently.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809349)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ]
        public extern virtual VELVEVO.clsSELTAVOState Add([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref VELVEVO.clsSELTAVOState pobjState);
        /// <summary>
        /// Count is a method here, not a property, so every call is a separate COM round trip and
        /// the value reflects the collection at the moment of the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public extern virtual int Count();
        /// <summary>
        /// Returns a 16-bit short rather than a bool, and plngIndex is in/out. The wrapper does not
        /// check the index against Count, so out-of-range indexes are left to the COM side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809351)]
        public extern virtual short Remove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        /// <summary>
        /// Fetches by integer index through a by-reference argument, so the caller's index variable
        /// can be changed by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809352)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ]
        public extern virtual VELVEVO.clsSELTAVOState Item([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard COM new-enumerator id, and FHidden keeps the member out of
        /// type-library browsing. The custom marshaller wraps the returned COM enumerator as an
        /// IEnumerator, so foreach works. Its Current is typed as object and has to be cast by the
        /// caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public extern virtual System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// ComSourceInterfaces names the COM event source interface, using the null-separated,
    /// double-null-terminated string form the attribute requires. Implementing
    /// __clsSELTAVOSystemOptions_Event is what lets .NET code attach handlers to the COM object's
    /// events.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport,
        System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None),
        System.Runtime.InteropServices.ComSourceInterfaces("VELVEVO.__clsSELTAVOSystemOptions\0\0"),
        System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
        System.Runtime.InteropServices.Guid("7FA3CCCA-0834-4CAA-A95A-3B2001EC4DCD")
    ]
    public class clsSELTAVOSystemOptionsClass : VELVEVO._clsSELTAVOSystemOptions, clsSELTAVOSystemOptions, VELVEVO.__clsSELTAVOSystemOptions_Event
    {
        /// <summary>
        /// The object result is marshalled as a VARIANT, so its runtime type depends on what the
        /// COM side puts in it and has to be checked before use.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809415), 
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)
        ]
        public extern virtual object Globing();
        /// <summary>
        /// Unlike the other record wrappers, this LoadObject takes no id and works on a single
        /// options object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809416)]
        public extern virtual bool LoadObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809417)]
        public extern virtual bool SaveObject();
        /// <summary>
        /// CancelSave is a separate COM call, and the wrapper does not tie it to SaveObject.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809418)]
        public extern virtual bool CancelSave();
        /// <summary>
        /// The lock and unlock pair is not coupled by the wrapper, so an exception between the two
        /// calls can leave the lock held.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809419)]
        public extern virtual bool LockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809420)]
        public extern virtual bool UnlockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809421)]
        public extern virtual bool ObjectIsValid();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809422)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string DebugPrint();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809423)]
        public extern virtual bool isChanged();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809424)]
        public extern virtual bool isDeleted();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809425)]
        public extern virtual bool isReadOnly();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809426)]
        public extern virtual void ReferenceObject();
        /// <summary>
        /// Two Recordsets are passed by reference in both directions, so either caller variable can
        /// be swapped for a different Recordset. Keep the argument order as declared, since both
        /// have the same type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809427)]
        public extern virtual bool FillASystemOptions([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstObject, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstResult);
        /// <summary>
        /// Takes only the object Recordset, as an in/out interface reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809428)]
        public extern virtual bool FillObjectPart([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstObject);
        /// <summary>
        /// pstrTime is both an in/out BSTR and followed by a separate returned string. After the
        /// call, the argument and the return value are two distinct strings the caller may need to
        /// tell apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809467)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string AddZeroIfNeeded([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ] ref string pstrTime);
        /// <summary>
        /// Takes no arguments and returns the COM object's bool, and a failing HRESULT is thrown as
        /// an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809468)]
        public extern virtual bool SetDefaultTaxJurisdiction();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809469)]
        public extern virtual bool SetDefaultPricingGroup();
    }

    /// <summary>
    /// Coclass wrapper for a separate CLSID, with a lookup by string and a two-string login call in
    /// addition to the shared record members.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport,
        System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None),
        System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate),
        System.Runtime.InteropServices.Guid("CD00EE88-33DE-4246-BF54-51768A587183")
    ]
    public class clsSELTAVOSystemUserClass : VELVEVO._clsSELTAVOSystemUser, clsSELTAVOSystemUser
    {
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809358)]
        public extern virtual bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId);
        /// <summary>
        /// pstrUserName crosses as a BSTR by reference, so the variable passed in may hold a
        /// different string afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809359)]
        public extern virtual bool GetObject([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ] ref string pstrUserName);
        /// <summary>
        /// Both strings are marshalled as BSTRs in both directions, so the caller's pstrPassword
        /// variable is exposed to the COM side and may be changed by it. Each BSTR is allocated for
        /// the call and freed by the marshaller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        public extern virtual bool LoginObject([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ] ref string pstrUserName, [
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ] ref string pstrPassword);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public extern virtual bool SaveObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public extern virtual bool RemoveObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        public extern virtual bool RestoreObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809364)]
        public extern virtual bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);
        /// <summary>
        /// As on the other wrappers, locking is a plain COM call and the caller has to pair it with
        /// UnlockObject.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809365)]
        public extern virtual bool LockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809366)]
        public extern virtual bool UnlockObject();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809367)]
        public extern virtual bool ObjectIsValid();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [
            System.Runtime.InteropServices.DispId(1610809368)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)
        ]
        public extern virtual string DebugPrint();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809369)]
        public extern virtual bool isChanged();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809370)]
        public extern virtual bool isDeleted();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809371)]
        public extern virtual bool isReadOnly();
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809372)]
        public extern virtual void ReferenceObject();
        /// <summary>
        /// The result Recordset is an in/out interface reference and may come back as a different
        /// object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809373)]
        public extern virtual bool FillASystemUser([
            System.Runtime.InteropServices.In, 
            System.Runtime.InteropServices.Out, 
            System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)
        ] ref ADODB.Recordset rstResult);
        /// <summary>
        /// The in/out bool follows the same marshalling as the SaveToBackup members of the other
        /// record wrappers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809378)]
        public extern virtual bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
    }
}
