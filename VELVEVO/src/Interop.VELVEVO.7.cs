/*
 * Declares two COM interfaces so managed code can call an external COM component's item objects
 * and item costing objects. Early-bound calls go through vtable slots, and late-bound callers
 * reach the same members by DISPID. Each member is only a signature. Its attributes tell the
 * runtime marshaler how to convert values: Currency amounts become COM CY, strings become BSTR,
 * object results become VARIANT, and interface pointers such as ADODB connections and recordsets
 * pass through as references. Most parameters are marked In and Out, so a callee's writes are
 * copied back into the caller's variables.
 */
namespace VELVEVO
{
    /// <summary>
    /// ComImport means no managed class implements this interface. The GUID is the interface ID the
    /// runtime passes to QueryInterface when a COM object reference is cast to this type, and the
    /// cast throws InvalidCastException if the object does not support it. No InterfaceType
    /// attribute is given, so the runtime treats the interface as dual: each member maps to the
    /// next vtable slot after the seven IUnknown and IDispatch entries, in declaration order.
    /// Inserting, removing or reordering members shifts every later slot, so calls would land on
    /// the wrong native method.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.GuidAttribute("0A2D38CD-7D7E-4488-9F18-51E2490949C1")]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface _clsSELTAVOItem
    {
        /// <summary>
        /// get_objUnit and set_objUnit share one DISPID, which is how IDispatch exposes the read
        /// and write sides of one property. Late-bound calls tell them apart by the invoke flags,
        /// and pintUnit acts as the property's index argument. The result is marshaled as an
        /// interface pointer, so the caller gets a reference to the COM object, not a managed copy.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1745027103)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        VELVEVO.clsSELTAVOUnit get_objUnit([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit);
        
        /// <summary>
        /// COM property writes put the index arguments first and the new value last, so p1 comes
        /// after pintUnit. Both are passed by reference to a COM object, and pintUnit can be
        /// written back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1745027103)]
        void set_objUnit([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] VELVEVO.clsSELTAVOUnit p1);
        
        /// <summary>
        /// A Currency return crosses as a COM CY, a 64-bit integer scaled by 10,000 with four fixed
        /// decimals. For example, 19.99 travels as 199900. pobjTaxJurisdiction is in/out, so the
        /// callee may replace the caller's reference. pcnn is optional with IDispatchConstant, so a
        /// late-bound caller that omits it supplies a null IDispatch.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809393)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal curNetCostWithTaxJurisdiction([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface), global::System.Runtime.CompilerServices.IDispatchConstant] ref global::ADODB.Connection pcnn);
        
        /// <summary>
        /// Same return and connection marshaling as the jurisdiction-object form above, but the tax
        /// stamp is given as a 32-bit OID. That OID is in/out, so the variable passed in can change
        /// after the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809394)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal curNetCostWithTaxFindJurisdiction([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface), global::System.Runtime.CompilerServices.IDispatchConstant] ref global::ADODB.Connection pcnn);
        
        /// <summary>
        /// Counterpart of curNetCostWithTaxJurisdiction with an identical parameter list. Only the
        /// name, DISPID and vtable slot differ.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809395)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal curListPriceWithTaxJurisdiction([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface), global::System.Runtime.CompilerServices.IDispatchConstant] ref global::ADODB.Connection pcnn);
        
        /// <summary>
        /// Counterpart of curNetCostWithTaxFindJurisdiction with an identical parameter list,
        /// including the optional connection.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal curListPriceWithTaxFindJurisdiction([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface), global::System.Runtime.CompilerServices.IDispatchConstant] ref global::ADODB.Connection pcnn);
        
        /// <summary>
        /// A bool in a COM interface marshals by default as VARIANT_BOOL, where -1 means true and 0
        /// means false, and the marshaler converts it to a managed bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809398)]
        bool StampedSlotLocationsExist();
        
        /// <summary>
        /// Only a getter is declared for this indexed property, so it cannot be set through this
        /// interface. pintUnit selects the unit, and the amount returns as CY.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1745027081)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal get_curUnitNetCost([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit);
        
        /// <summary>
        /// Read-only indexed property like get_curUnitNetCost, one DISPID lower. Declaration order,
        /// not DISPID order, decides its vtable slot.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1745027080)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)]
        decimal get_curUnitListPrice([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit);
        
        /// <summary>
        /// Because the interface is ComImport, C# lets callers omit the ref keyword here. A
        /// temporary is then passed, and any value the callee writes back is discarded.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809399)]
        bool LoadObject([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngObjId);
        
        /// <summary>
        /// Takes a single 32-bit number, unlike the costing interface's GetObject, which needs four
        /// keys.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        bool GetObject([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngNum);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809401)]
        bool SaveObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809402)]
        bool RemoveObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809403)]
        bool RestoreObject();
        
        /// <summary>
        /// Two booleans cross the boundary: the in/out argument, which the callee may overwrite,
        /// and the separate return value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809404)]
        bool Deleted([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809405)]
        bool LockObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809406)]
        bool UnlockObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809407)]
        bool ObjectIsValid();
        
        /// <summary>
        /// The returned BSTR is allocated by the callee; the marshaler copies it into a managed
        /// string and frees the native buffer.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809408)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// pstrChanges is in/out: the marshaler allocates a BSTR from the caller's string and,
        /// after the call, copies any replacement the callee made back into the caller's variable.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809409)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ShowClassItemChanges([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrChanges);
        
        /// <summary>
        /// Uses the same in/out BSTR parameter shape as ShowClassItemChanges but returns a bool
        /// instead of a string.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809410)]
        bool ChangeItemClass([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrChanges);
        
        /// <summary>
        /// The VARIANT result is converted by its type tag: a VT_I4 becomes a boxed int, VT_EMPTY
        /// becomes null and VT_NULL becomes DBNull.Value. Callers must test the runtime type before
        /// casting.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809411)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        object AttributeValue([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// The count is a 16-bit short, so it cannot exceed 32,767. When pstrID is omitted,
        /// DefaultParameterValue passes an empty string.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809412)]
        short NumAttributes([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional, global::System.Runtime.InteropServices.DefaultParameterValue(""), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        /// <summary>
        /// This method returns nothing, so any result can reach the caller only through writes to
        /// its two in/out parameters, including a replaced pobjProperty reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809413)]
        void AttributeProperties([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        /// <summary>
        /// pcurAmount is in/out as CY, so the callee may overwrite the caller's amount. Pass a copy
        /// if the original is still needed. Both unit codes are 16-bit and can also be written
        /// back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        bool ConvertUnit([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurAmount, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintFromUnit, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintToUnit);
        
        /// <summary>
        /// The quantity goes in as a 32-bit int but comes back as a single-precision float with
        /// about seven significant digits. For example, 16,777,217 (2^24 + 1) has no exact float
        /// and would come back as 16,777,216.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809415)]
        float ConvertUnitQty([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngQty, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintFromUnit, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintToUnit);
        
        /// <summary>
        /// All four arguments are in/out, so the callee may update either quantity, the unit and
        /// the input quantity in the caller's variables.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809416)]
        bool ConvertAddToStdSellAndUnit1Qty([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngStdSellQty, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngUnit1Qty, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngQty);
        
        /// <summary>
        /// Parameterless state queries; each returns a VARIANT_BOOL converted to bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809417)]
        bool isChanged();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809418)]
        bool isDeleted();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809419)]
        bool isReadOnly();
        
        /// <summary>
        /// The name crosses as an in/out BSTR, so the caller's string variable may be replaced.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809420)]
        bool NameExist([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName);
        
        /// <summary>
        /// No arguments and no return value, so nothing is reported back to the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809421)]
        void ReferenceObject();
        
        /// <summary>
        /// rstResult is an ADODB Recordset interface pointer passed by reference, so the callee may
        /// replace it. pblnLoadReferenceKeys defaults to false when omitted.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809422)]
        bool FillAItem([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref global::ADODB.Recordset rstResult, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional(), global::System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809428)]
        bool AskLockable();
        
        /// <summary>
        /// Returns a 32-bit int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809460)]
        int BuySellUnitFactor();
        
        /// <summary>
        /// Takes the tax stamp OID and location text as in/out values, so either may be changed in
        /// the caller's variables.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809482)]
        bool AddItemInventoryLocation([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrLocation);
        
        /// <summary>
        /// Takes no arguments, so it can act only on state already held by the COM object; the
        /// result is a bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809483)]
        bool SaveItemInventoryLocations();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809484)]
        bool RemoveAllItemInventoryLocations();
        
        /// <summary>
        /// The on-hand counts are 32-bit ints.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809485)]
        int getUnstampedOnHand();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809486)]
        int getTotalOnHand();
        
        /// <summary>
        /// The only on-hand query that takes a tax stamp OID; it is in/out like the other key
        /// parameters.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809487)]
        int getStampedOnHand([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809488)]
        int getAllStampedOnHand();
        
        /// <summary>
        /// Looks up a string per unit code; pintUnit is in/out like the other unit arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809489)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getScanCode([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit);
        
        /// <summary>
        /// The argument is an interface reference passed in/out, so the callee may swap in a
        /// different object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809490)]
        bool SameAddin([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue);
        
        /// <summary>
        /// Same argument as SameAddin, but the result is a callee-allocated BSTR that the marshaler
        /// converts and frees.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809491)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ShowClassItemAddinChanges([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809492)]
        bool DontHaveThisObjValue([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue);
        
        /// <summary>
        /// Takes the collection type clsCDRUDAObjectValues rather than the single
        /// clsCDRUDAObjectValue used by the neighbouring methods.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809493)]
        bool ChangeItemAddin([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValues pobjAddinObjValues);
        
        /// <summary>
        /// Returns nothing, so any outcome reaches the caller only through the in/out pobj
        /// reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809494)]
        void CompareUpdateAddin([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobj);
        
        /// <summary>
        /// Returns its unit as a BSTR with no arguments, while other members identify units by
        /// 16-bit codes.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809496)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetConsumableUnit();
        /// <summary>
        /// The property's accessors have no managed body: InternalCall routes them through the
        /// runtime's COM call path. Declared last, its getter and setter take the final two vtable
        /// slots, in that order. The setter's value is marked In only, so nothing is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        int lngNum { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In] set; }
    }
    
    /// <summary>
    /// Separate dual, non-extensible interface. Its DISPIDs overlap numerically with those in
    /// _clsSELTAVOItem, which is allowed because DISPIDs are scoped to each interface. As above, the
    /// declaration order of members is the vtable order and must not change.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("F55341F3-2AE2-406A-96D9-C5DF9126F49E")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDual | global::System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | global::System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [global::System.Runtime.InteropServices.ComImport()]
    public interface _clsSELTAVOItemCosting
    {
        /// <summary>
        /// This interface carries its own attribute members with different DISPIDs and vtable slots
        /// from the same-named members on the item interface. A reference of one interface type
        /// cannot call the other's members without a cast, which triggers QueryInterface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809381)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)]
        object AttributeValue([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809382)]
        short NumAttributes([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.Optional, global::System.Runtime.InteropServices.DefaultParameterValue(""), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809383)]
        void AttributeProperties([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809384)]
        bool LoadObject([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngObjId);
        
        /// <summary>
        /// An item costing record is addressed by four keys: item OID, tax stamp OID, vendor OID
        /// and unit code. All are in/out.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809385)]
        bool GetObject([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngItemOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngVendorOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809386)]
        bool SaveObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809387)]
        bool RemoveObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809388)]
        bool RestoreObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809389)]
        bool Deleted([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref bool pblnDelete);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809390)]
        bool LockObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809391)]
        bool UnlockObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809392)]
        bool ObjectIsValid();
        
        /// <summary>
        /// DISPID 1610809393 here belongs to this interface only and is unrelated to the item
        /// interface's method with the same number.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809393)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809394)]
        bool isChanged();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809395)]
        bool isDeleted();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809396)]
        bool isReadOnly();
        
        /// <summary>
        /// Only this interface declares a new-object query; the item interface has no counterpart.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809397)]
        bool isNewObject();
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809398)]
        void ReferenceObject();
        
        /// <summary>
        /// Both fill methods share this exact signature and differ only by name, DISPID and slot.
        /// Swapping their declaration order would silently swap which native method each call
        /// reaches.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809399)]
        bool FillAItemCosting([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref global::ADODB.Recordset rstResult);
        
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809400)]
        bool FillAItemCostingWithRef([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)] ref global::ADODB.Recordset rstResult);
        
        /// <summary>
        /// The flag is in/out, so the callee may change the caller's boolean as well as returning
        /// its own result.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809404)]
        bool SaveToBackup([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref bool pblnNewObject);
        
        /// <summary>
        /// Takes the same four keys as GetObject plus a cost sent as CY. For example, 4.5 travels
        /// as 45000. All five are in/out and may be rewritten by the callee.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1610809413)]
        bool NewItemCosting([global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngItemOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref int plngVendorOID, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out()] ref short pintUnit, [global::System.Runtime.InteropServices.In(), global::System.Runtime.InteropServices.Out(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurCost);
    }
}
