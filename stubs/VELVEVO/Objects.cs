// The VELVEVO server stand-in's classes (see Server.cs). Each one implements its coclass interface of
// the interop library; the members after "// not called" are the ones the program never calls.
using System;
using System.Data;
using System.Linq;
using System.Runtime.InteropServices;

namespace VELVEVO.Server
{
    /// <summary>A customer, loaded by number or object id, with its pricing group, tax jurisdiction and sales rep.</summary>
    [ComVisible(true), Guid("9C1CC004-EDAF-497C-A56A-39FE904683A5"), ClassInterface(ClassInterfaceType.None)]
    public class Customer : clsSELTAVOCustomer
    {
        internal const string Select = "SELECT C.*, O.ObjDeleted FROM seltavo.Customer C JOIN seltavo.Object O ON (O.ClsID = 15 AND O.ObjID = C.ObjID) ";
        internal int ObjID;
        bool deleted;

        public int lngNum { get; set; }
        public bool blnCustomerStatus { get; set; }
        public clsSELTAVOPricingGroup objPricingGroup { get; set; } = new PricingGroup();
        public clsSELTAVOTaxJurisdiction objTaxJurisdiction { get; set; } = new TaxJurisdiction();
        public clsSELTAVOSalesRep objSalesRep { get; set; } = new SalesRep();

        public bool GetObject(ref int plngNum) => Fill(Db.Row(Select + "WHERE C.Num = @p0", plngNum));
        public bool LoadObject(ref int plngObjId) => Fill(Db.Row(Select + "WHERE C.ObjID = @p0", plngObjId));
        public bool isDeleted() => deleted;

        internal bool Fill(DataRow row)
        {
            if (row == null) return false;
            ObjID = Db.Int(row["ObjID"]);
            lngNum = Db.Int(row["Num"]);
            blnCustomerStatus = Db.Int(row["CustomerStatus"]) == 1;
            deleted = Db.Int(row["ObjDeleted"]) != 0;
            objPricingGroup = PricingGroup.Load(row["PricingGroupOID"]);
            objTaxJurisdiction = TaxJurisdiction.Load(row["TaxJurisdictionOID"]);
            objSalesRep = SalesRep.Load(row["SalesRepOID"]);
            return true;
        }

        // not called
        public bool GetObjectByName(ref string pstrName) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public object AttributeValue(ref short pintID) => default;
        public short NumAttributes() => default;
        public void AttributeProperties(ref short pintID, ref clsSELTAVOProperty pobjProperty) { }
        public clsSELTAVOSellingAllowance GetAllowance(ref clsSELTAVOItem pobjItem, ref short pintUnit, ref DateTime pdateOfSale) => default;
        public bool isChanged() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool FillACustomer(ref ADODB.Recordset rstResult, ref bool pblnLoadReferenceKeys) => default;
        public bool SaveToBackup(ref bool pblnNewObject) => default;
        public void objCustomerARAddedQuickPay() { }
    }

    /// <summary>The customers collection: GetObjects loads every customer; For Each walks them.</summary>
    [ComVisible(true), Guid("C08FB249-ECFC-4E3A-BC4E-7C7321971561"), ClassInterface(ClassInterfaceType.None)]
    public class Customers : clsSELTAVOCustomers
    {
        readonly System.Collections.Generic.List<clsSELTAVOCustomer> list = new System.Collections.Generic.List<clsSELTAVOCustomer>();

        public bool GetObjects(ref clsSELTAVOSelections pcolSelections, ref clsSELTAVOSequences pcolSequences, ref bool pblnLoadReferenceKeys)
        {
            list.Clear();
            foreach (DataRow row in Db.Query(Customer.Select + "ORDER BY C.Num").Rows)
            {
                var customer = new Customer();
                customer.Fill(row);
                list.Add(customer);
            }
            return true;
        }

        public int Count() => list.Count;
        public clsSELTAVOCustomer Item(object plngIndex) => list[Convert.ToInt32(plngIndex) - 1];
        public System.Collections.IEnumerator GetEnumerator() => list.GetEnumerator();

        // not called
        public string DebugPrint() => default;
        public string Fetch(ref clsSELTAVOSelections pcolSelections, ref clsSELTAVOSequences pcolSequences) => default;
        public clsSELTAVOProperties ListProperties() => default;
        public short NumAttributes() => default;
        public void AttributeProperties(ref short pintID, ref clsSELTAVOProperty pobjProperty) { }
        public clsSELTAVOCustomer Add(ref clsSELTAVOCustomer pobjCustomer) => default;
        public short Remove(ref int plngIndex) => default;
        public void Load(ref clsSELTAVOSelections pcolSelections, ref clsSELTAVOSequences pcolSequences) { }
        public bool getUDAs(ref clsCDRUDA pobjUDA) => default;
        public void SortbyUDAName() { }
    }

    /// <summary>An item by number, with its four units.</summary>
    [ComVisible(true), Guid("EC124C43-6125-4B14-802D-965C28A0DF99"), ClassInterface(ClassInterfaceType.None)]
    public class Item : clsSELTAVOItem
    {
        internal DataRow Row;

        public int lngNum { get; set; }

        public bool GetObject(ref int plngNum) => Fill(Db.Row("SELECT I.* FROM seltavo.Item I JOIN seltavo.Object O ON (O.ClsID = 2 AND O.ObjID = I.ObjID) WHERE I.Num = @p0", plngNum));
        public bool LoadObject(ref int plngObjId) => Fill(Db.Row("SELECT * FROM seltavo.Item WHERE ObjID = @p0", plngObjId));
        /// <summary>Units are numbered from 0 (Unit1) to 3 (Unit4).</summary>
        public clsSELTAVOUnit get_objUnit(ref short pintUnit) => new Unit { curMSRP = Db.Dec(Row?["Unit" + (pintUnit + 1) + "MSRP"]) };
        public void set_objUnit(ref short pintUnit, clsSELTAVOUnit p1) { }

        internal bool Fill(DataRow row)
        {
            Row = row;
            if (row != null) lngNum = Db.Int(row["Num"]);
            return row != null;
        }

        /// <summary>How many of unit 1 one of <paramref name="unit"/> (1-4) holds.</summary>
        internal decimal Factor(int unit)
        {
            decimal factor = 1;
            for (int n = 2; n <= unit; n++) factor *= Math.Max(Db.Dec(Row["Unit" + n + "Multiplier"]), 1);
            return factor;
        }

        /// <summary>A per-standard-sell-unit amount (list price, net cost) in <paramref name="unit"/>.</summary>
        internal decimal InUnit(string column, int unit) => Db.Dec(Row[column]) * Factor(unit) / Factor(Math.Max(Db.Int(Row["StdSellUnit"]), 1));

        // not called
        public decimal curNetCostWithTaxJurisdiction(ref clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, ref ADODB.Connection pcnn) => default;
        public decimal curNetCostWithTaxFindJurisdiction(ref int plngTaxStampOID, ref ADODB.Connection pcnn) => default;
        public decimal curListPriceWithTaxJurisdiction(ref clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, ref ADODB.Connection pcnn) => default;
        public decimal curListPriceWithTaxFindJurisdiction(ref int plngTaxStampOID, ref ADODB.Connection pcnn) => default;
        public bool StampedSlotLocationsExist() => default;
        public decimal get_curUnitNetCost(ref short pintUnit) => default;
        public decimal get_curUnitListPrice(ref short pintUnit) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public string ShowClassItemChanges(ref string pstrChanges) => default;
        public bool ChangeItemClass(ref string pstrChanges) => default;
        public object AttributeValue(ref string pstrID) => default;
        public short NumAttributes(ref string pstrID) => default;
        public void AttributeProperties(ref string pstrID, ref clsSELTAVOProperty pobjProperty) { }
        public bool ConvertUnit(ref decimal pcurAmount, ref short pintFromUnit, ref short pintToUnit) => default;
        public float ConvertUnitQty(ref int plngQty, ref short pintFromUnit, ref short pintToUnit) => default;
        public bool ConvertAddToStdSellAndUnit1Qty(ref int plngStdSellQty, ref int plngUnit1Qty, ref short pintUnit, ref int plngQty) => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public bool NameExist(ref string pstrName) => default;
        public void ReferenceObject() { }
        public bool FillAItem(ref ADODB.Recordset rstResult, ref bool pblnLoadReferenceKeys) => default;
        public bool AskLockable() => default;
        public int BuySellUnitFactor() => default;
        public bool AddItemInventoryLocation(ref int plngTaxStampOID, ref string pstrLocation) => default;
        public bool SaveItemInventoryLocations() => default;
        public bool RemoveAllItemInventoryLocations() => default;
        public int getUnstampedOnHand() => default;
        public int getTotalOnHand() => default;
        public int getStampedOnHand(ref int plngTaxStampOID) => default;
        public int getAllStampedOnHand() => default;
        public string getScanCode(ref short pintUnit) => default;
        public bool SameAddin(ref clsCDRUDAObjectValue pobjAddinObjValue) => default;
        public string ShowClassItemAddinChanges(ref clsCDRUDAObjectValue pobjAddinObjValue) => default;
        public bool DontHaveThisObjValue(ref clsCDRUDAObjectValue pobjAddinObjValue) => default;
        public bool ChangeItemAddin(ref clsCDRUDAObjectValues pobjAddinObjValues) => default;
        public void CompareUpdateAddin(ref clsCDRUDAObjectValue pobj) { }
        public string GetConsumableUnit() => default;
    }

    /// <summary>One unit of an item.</summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class Unit : clsSELTAVOUnit
    {
        public decimal curMSRP { get; set; }

        // not called
        public bool get_blnSoldByWeight() => default;
        public void set_blnSoldByWeight(ref bool p0) { }
        public string DebugPrint() => default;
        public bool UnitValidation(ref clsSELTAVOMessage pcdrMessage) => default;
        public bool UnitUseful() => default;
        public bool UMAlphaNumeric(ref string pstrUM) => default;
    }

    /// <summary>A PricingGroup, as a customer refers to it (an empty one where the customer has none).</summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class PricingGroup : clsSELTAVOPricingGroup
    {
        internal int ObjID;

        public string strCode { get; set; } = "";

        internal static PricingGroup Load(object objectId)
        {
            var row = Db.Row("SELECT * FROM seltavo.PricingGroup WHERE ObjID = @p0", Db.Int(objectId));
            return row == null ? new PricingGroup() : new PricingGroup { ObjID = Db.Int(objectId), strCode = row["Code"].ToString() };
        }

        // not called
        public bool LoadObject(ref int plngObjId) => default;
        public bool GetObject(ref string pstrCode) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool CopyObject(ref string pstrCode, ref string pstrName, ref bool pblnCopySC, ref bool pblnCopyUS) => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public clsSELTAVOSellingContract GetContract(ref clsSELTAVOItem pobjItem, ref short pintUnit) => default;
        public clsSELTAVOSellingAllowance GetAllowance(ref clsSELTAVOItem pobjItem, ref short pintUnit, ref DateTime pdateOfSale) => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool FillAPricingGroup(ref ADODB.Recordset rstResult) => default;
        public bool SaveToBackup(ref bool pblnNewObject) => default;
    }

    /// <summary>A SalesRep, as a customer refers to it (an empty one where the customer has none).</summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class SalesRep : clsSELTAVOSalesRep
    {
        internal int ObjID;

        public string strCode { get; set; } = "";

        internal static SalesRep Load(object objectId)
        {
            var row = Db.Row("SELECT * FROM seltavo.SalesRep WHERE ObjID = @p0", Db.Int(objectId));
            return row == null ? new SalesRep() : new SalesRep { ObjID = Db.Int(objectId), strCode = row["Code"].ToString() };
        }

        // not called
        public bool LoadObject(ref int plngObjId) => default;
        public bool GetObject(ref string pstrCode) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool FillASalesRep(ref ADODB.Recordset rstResult) => default;
        public bool SaveToBackup(ref bool pblnNewObject) => default;
    }

    /// <summary>A TaxJurisdiction, as a customer refers to it (an empty one where the customer has none).</summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class TaxJurisdiction : clsSELTAVOTaxJurisdiction
    {
        internal int ObjID;

        public string strDescription { get; set; } = "";

        internal static TaxJurisdiction Load(object objectId)
        {
            var row = Db.Row("SELECT * FROM seltavo.TaxJurisdiction WHERE ObjID = @p0", Db.Int(objectId));
            return row == null ? new TaxJurisdiction() : new TaxJurisdiction { ObjID = Db.Int(objectId), strDescription = row["Description"].ToString() };
        }

        // not called
        public bool LoadObject(ref int plngObjId) => default;
        public bool GetObject(ref string pstrDescription) => default;
        public bool GetObjectFromTaxStamp(ref int plngTaxStampOID) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool FillATaxJurisdiction(ref ADODB.Recordset rstResult) => default;
        public bool CalculateTax(ref int plngTaxTypeOID, ref clsSELTAVOItem pobjItem, ref decimal pcurUnitPrice, ref int plngQuantity, ref short pintUnit, ref decimal pcurTotalTax, ref string pstrComment, ref ADODB.Connection pcnn) => default;
        public bool CalculateTaxReturnAuthInfo(ref int plngTaxTypeOID, ref clsSELTAVOItem pobjItem, ref decimal pcurUnitPrice, ref int plngQuantity, ref short pintUnit, ref decimal pcurTotalTax, ref string pstrComment, ref decimal pcurUnitTax, ref int plngStateAuthOID, ref decimal pcurStateAuthTax, ref int plngCountyAuthOID, ref decimal pcurCountyAuthTax, ref int plngCityAuthOID, ref decimal pcurCityAuthTax, ref int plngOtherAuthOID, ref decimal pcurOtherAuthTax, ref ADODB.Connection pcnn) => default;
        public bool CalculateTaxInBuckets(ref int plngTaxTypeOID, ref clsSELTAVOItem pobjItem, ref decimal pcurUnitPrice, ref int plngQuantity, ref short pintUnit, ref decimal pcurTotalTax, ref clsSELTAVOSalesOrderTaxes pobjSalesOrderTaxes, ref ADODB.Connection pcnn) => default;
        public decimal getStateTaxAuthAmount(ref int plngTaxTypeOID, ref int plngTaxAuthOID, ref clsSELTAVOItem pobjItem, ref int plngQuantity, ref short pintUnit) => default;
        public decimal getCountyTaxAuthAmount(ref int plngTaxTypeOID, ref int plngTaxAuthOID, ref clsSELTAVOItem pobjItem, ref int plngQuantity, ref short pintUnit) => default;
        public decimal getCityTaxAuthAmount(ref int plngTaxTypeOID, ref int plngTaxAuthOID, ref clsSELTAVOItem pobjItem, ref int plngQuantity, ref short pintUnit) => default;
        public decimal getOtherTaxAuthAmount(ref int plngTaxTypeOID, ref int plngTaxAuthOID, ref clsSELTAVOItem pobjItem, ref int plngQuantity, ref short pintUnit) => default;
        public bool SaveToBackup(ref bool pblnNewObject) => default;
        public bool CalculatePOTaxInBuckets(ref int plngTaxTypeOID, ref clsSELTAVOItem pobjItem, ref decimal pcurUnitPrice, ref int plngQuantity, ref short pintUnit, ref decimal pcurTotalTax, ref clsCDRPOSalesTaxes pobjPOSalesTaxes) => default;
    }

    /// <summary>
    /// A price for a customer, item, unit and quantity: the item's list price in that unit, or the
    /// selling contract of the customer's pricing group for the item, else its class, else its
    /// category (cost plus, list less or fixed, in dollars or percent), to the cent.
    /// </summary>
    [ComVisible(true), Guid("13ABD3B8-C3DD-4FE2-A626-3CD91FC79C87"), ClassInterface(ClassInterfaceType.None)]
    public class Price : clsSELTAVOPrice
    {
        public clsSELTAVOCustomer objCustomer { get; set; }
        public clsSELTAVOPricingGroup objPricingGroup { get; set; }
        public clsSELTAVOTaxJurisdiction objTaxJurisdiction { get; set; }
        public clsSELTAVOItem objItem { get; set; }
        public bool blnNoTaxStamp { get; set; }
        public short intUnit { get; set; } = 1;
        public int lngQuantity { get; set; } = 1;
        public object dateOfSale { get; set; } = DateTime.Today;
        public decimal curFinalTotalPrice { get; set; }

        public bool GetPrice()
        {
            var item = objItem as Item;
            if (item == null && objItem != null)
            {
                int number = objItem.lngNum;
                item = new Item();
                item.GetObject(ref number);
            }
            if (item?.Row == null || intUnit < 1 || intUnit > 4) return false;
            int group = (objPricingGroup as PricingGroup)?.ObjID ??
                Db.Int(Db.Row("SELECT ObjID FROM seltavo.PricingGroup WHERE Code = @p0", objPricingGroup?.strCode ?? "")?["ObjID"]);
            curFinalTotalPrice = UnitPrice(item, intUnit, group) * Math.Max(lngQuantity, 1);
            return true;
        }

        internal static decimal UnitPrice(Item item, int unit, int pricingGroup)
        {
            decimal list = item.InUnit("ListPrice", unit), cost = item.InUnit("NetCost", unit);
            var contracts = Db.Query("SELECT S.* FROM seltavo.SellingContract S JOIN seltavo.Object O ON (O.ClsID = 17 AND O.ObjID = S.ObjID) " +
                "WHERE O.ObjDeleted = 0 AND S.PricingGroupOID = @p0 AND (S.RestrictToUnit IS NULL OR S.RestrictToUnit IN (0, @p1))", pricingGroup, unit);
            var contract = new[] { (2, "ObjID"), (4, "ClassOID"), (3, "CategoryOID") }
                .Select(what => contracts.Select("WhatCID = " + what.Item1 + " AND WhatOID = " + Db.Int(item.Row[what.Item2])).FirstOrDefault())
                .FirstOrDefault(row => row != null);
            decimal price = list;
            if (contract != null)
            {
                decimal amount = Db.Dec(contract["Amount"]);
                bool percent = Db.Int(contract["AmountType"]) == 1;
                switch (Db.Int(contract["ContractType"]))
                {
                    case 0: price = cost + (percent ? cost * amount / 100 : amount); break;
                    case 1: price = list - (percent ? list * amount / 100 : amount); break;
                    case 2: price = amount; break;
                }
            }
            return Math.Round(price, 2, MidpointRounding.AwayFromZero);
        }

        // not called
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public clsSELTAVOSellingAllowance GetAllowanceForAll(ref clsSELTAVOItem pobjItem, ref short pintUnit, ref DateTime pdateOfSale) => default;
    }

    /// <summary>
    /// A sales order loaded from seltavo.SalesOrder with its lines, moved through its steps: draft (0)
    /// repriced and placed, ordered (1; a credit becomes returned, 3), picked (2), invoiced (4),
    /// posted (5). SaveObject writes its status, dates, prices and totals back.
    /// </summary>
    [ComVisible(true), Guid("3E370BDA-BB41-45B1-83E8-E95488DF7342"), ClassInterface(ClassInterfaceType.None)]
    public class SalesOrder : clsSELTAVOSalesOrder
    {
        class Line
        {
            public int ObjID, Type, ItemOID, Unit, OrderedQty, PickedQty;
            public decimal UnitPrice;
        }

        int objectId, status, orderType, customerId;
        DateTime? ordered, picked, invoiced, posted;
        readonly System.Collections.Generic.List<Line> lines = new System.Collections.Generic.List<Line>();

        public clsSELTAVOMessages mcdrMessages { get; set; } = new Messages();
        Messages Errors => (Messages)mcdrMessages;

        public bool LoadObject(ref int plngObjId)
        {
            mcdrMessages.RemoveAll();
            var row = Db.Row("SELECT * FROM seltavo.SalesOrder WHERE ObjID = @p0", plngObjId);
            if (row == null) return Errors.Fail("Sales order " + plngObjId + " was not found.");
            objectId = plngObjId;
            status = Db.Int(row["Status"]);
            orderType = Db.Int(row["OrderType"]);
            customerId = Db.Int(row["CustomerOID"]);
            DateTime? Date(string column) => row[column] is DBNull ? (DateTime?)null : Convert.ToDateTime(row[column]);
            (ordered, picked, invoiced, posted) = (Date("OrderedDate"), Date("PickedDate"), Date("InvoicedDate"), Date("PostedDate"));
            lines.Clear();
            foreach (DataRow line in Db.Query("SELECT * FROM seltavo.SalesOrderLine WHERE SalesOrderOID = @p0 ORDER BY LineNum", plngObjId).Rows)
                lines.Add(new Line
                {
                    ObjID = Db.Int(line["ObjID"]), Type = Db.Int(line["Type"]), ItemOID = Db.Int(line["ItemOID"]), Unit = Db.Int(line["Unit"]),
                    OrderedQty = Db.Int(line["OrderedQty"]), PickedQty = Db.Int(line["PickedQty"]), UnitPrice = Db.Dec(line["UnitPrice"])
                });
            return true;
        }

        bool Move(int[] from, int to, string step)
        {
            mcdrMessages.RemoveAll();
            if (objectId == 0) return Errors.Fail("No sales order is loaded.");
            if (!from.Contains(status)) return Errors.Fail("Sales order " + objectId + " can't be " + step + " in status " + status + ".");
            status = to;
            return true;
        }

        public bool RePriceOrder()
        {
            if (!Move(new[] { 0 }, 0, "repriced")) return false;
            var customer = new Customer();
            customer.LoadObject(ref customerId);
            foreach (var line in lines.Where(l => l.Type == 0 && l.ItemOID != 0))
            {
                var item = new Item();
                if (item.LoadObject(ref line.ItemOID)) line.UnitPrice = Price.UnitPrice(item, Math.Max(line.Unit, 1), ((PricingGroup)customer.objPricingGroup).ObjID);
            }
            return true;
        }

        public bool PlaceOnOrder()
        {
            if (!Move(new[] { 0 }, orderType == 1 ? 3 : 1, "placed")) return false;
            ordered = ordered ?? DateTime.Now;
            return true;
        }

        public bool PickOrder()
        {
            if (!Move(new[] { 1 }, 2, "picked")) return false;
            lines.ForEach(line => line.PickedQty = line.OrderedQty);
            picked = DateTime.Now;
            return true;
        }

        public bool InvoiceOrder()
        {
            if (!Move(new[] { 2, 3 }, 4, "invoiced")) return false;
            lines.Where(line => line.PickedQty == 0).ToList().ForEach(line => line.PickedQty = line.OrderedQty);
            invoiced = DateTime.Now;
            return true;
        }

        public bool PostOrder(ref bool pblnSaveOrder)
        {
            if (!Move(new[] { 4 }, 5, "posted")) return false;
            posted = DateTime.Now;
            return !pblnSaveOrder || SaveObject();
        }

        public bool SaveObject()
        {
            if (objectId == 0) return Errors.Fail("No sales order is loaded.");
            var sold = lines.Where(line => line.Type == 0).ToList();
            decimal total = sold.Sum(line => line.UnitPrice * (line.PickedQty != 0 ? line.PickedQty : line.OrderedQty));
            Db.Execute("UPDATE seltavo.SalesOrder SET Status = @p0, OrderedDate = @p1, PickedDate = @p2, InvoicedDate = @p3, PostedDate = @p4, " +
                "TotalLines = @p5, TotalQuantity = @p6, TotalOrderedQuantity = @p6, TotalPickedQuantity = @p7, TotalPrice = @p8, TotalOrder = @p8 WHERE ObjID = @p9",
                status, ordered, picked, invoiced, posted, sold.Count, sold.Sum(line => line.OrderedQty), sold.Sum(line => line.PickedQty), total, objectId);
            foreach (var line in lines)
                Db.Execute("UPDATE seltavo.SalesOrderLine SET Status = @p0, PickedQty = @p1, UnitPrice = @p2, ExtendedPrice = @p3, LineTotal = @p3 WHERE ObjID = @p4",
                    status, line.PickedQty, line.UnitPrice, line.UnitPrice * (line.PickedQty != 0 ? line.PickedQty : line.OrderedQty), line.ObjID);
            return true;
        }

        // not called
        public decimal get_curChangeAmount() => default;
        public void set_curChangeAmount(ref decimal p0) { }
        public bool GetObject(ref int plngOrderNumber) => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public bool IndexBy(ref string pstrPropertyName) => default;
        public string DebugPrint() => default;
        public bool POSOrder(ref clsSELTAVOShift pobjShift) => default;
        public clsSELTAVOSalesOrderLine AddLine(ref short pinteLineType) => default;
        public bool AddSalesOrderLine(ref clsSELTAVOSalesOrderLine pobjLine) => default;
        public clsSELTAVOSalesOrderLine AddMessageLine(ref string pstrMessage) => default;
        public bool CancelOrder() => default;
        public bool TenderOrder(ref short pinteTenderType, ref decimal pcurTenderAmount, ref string pstrCheckNum, ref decimal pcurChangeAmount) => default;
        public bool CopyOrder(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintCopyAs) => default;
        public bool CopyOrderLines(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintCopyAs, ref short pintCopyType) => default;
        public bool CopyOrderLine(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintLineNumber, ref short pintCopyAs) => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool InternalCopyOrder(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintCopyAs) => default;
        public bool InternalCopyOrderLines(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintCopyAs, ref short pintCopyType) => default;
        public bool InternalCopyShortOrderLine(ref clsSELTAVOSalesOrder pobjSalesOrder, ref int plngLineNumber, ref short pintCopyType) => default;
        public bool InternalCopyOrderLine(ref clsSELTAVOSalesOrder pobjSalesOrder, ref short pintLineNumber, ref short pintCopyAs) => default;
        public bool get_blnPrinted() => default;
        public void set_blnPrinted(ref bool p0) { }
        public bool CancelLineChangeOrderStatus() => default;
        public bool SetLignumOrderNum(ref int plngOrderNum) => default;
    }

    /// <summary>The company the program's data belongs to.</summary>
    [ComVisible(true), Guid("B31483AB-02F9-4C27-942F-D280063D664D"), ClassInterface(ClassInterfaceType.None)]
    public class Company : clsSELTAVOCompany
    {
        public clsSELTAVOMessages mcdrMessages { get; set; } = new Messages();
        public int lngObjectID { get; set; }

        public bool LoadObject(ref int plngObjId)
        {
            mcdrMessages.RemoveAll();
            if (Db.Row("SELECT * FROM seltavo.Company WHERE ObjID = @p0", plngObjId) == null)
                return ((Messages)mcdrMessages).Fail("Company " + plngObjId + " was not found.");
            lngObjectID = plngObjId;
            return true;
        }

        // not called
        public bool GetObject(ref string pstrName) => default;
        public bool SaveObject() => default;
        public bool RemoveObject() => default;
        public bool RestoreObject() => default;
        public bool Deleted(ref bool pblnDelete) => default;
        public bool LockObject() => default;
        public bool UnlockObject() => default;
        public bool ObjectIsValid() => default;
        public string DebugPrint() => default;
        public bool isChanged() => default;
        public bool isDeleted() => default;
        public bool isReadOnly() => default;
        public void ReferenceObject() { }
        public bool FillACompany(ref ADODB.Recordset rstResult) => default;
    }

    /// <summary>The messages of an object's last failure, numbered from 0.</summary>
    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class Messages : clsSELTAVOMessages
    {
        readonly System.Collections.Generic.List<clsSELTAVOMessage> list = new System.Collections.Generic.List<clsSELTAVOMessage>();

        internal bool Fail(string text)
        {
            list.Add(new Message { strDescription = text });
            return false;
        }

        public clsSELTAVOMessage Add(ref clsSELTAVOMessage pobjMessage) { list.Add(pobjMessage); return pobjMessage; }
        public int Count() => list.Count;
        public clsSELTAVOMessage Item(ref int plngIndex) => list[plngIndex];
        public short RemoveAll() { list.Clear(); return 0; }
        public System.Collections.IEnumerator GetEnumerator() => list.GetEnumerator();

        // not called
        public string DebugPrint() => default;
        public short Remove(ref int plngIndex) => default;
    }

    [ComVisible(true), ClassInterface(ClassInterfaceType.None)]
    public class Message : clsSELTAVOMessage
    {
        public string strDescription { get; set; } = "";

        // not called
        public string DebugPrint() => default;
    }

    /// <summary>
    /// _clsSELTAVOLicense's COM layout (same IID and slots), with its by-reference BSTR and DATE
    /// arguments taken as raw pointers. Mono's runtime callable wrapper passes an [In, Out] BSTR
    /// argument without its value and copies back whatever the server leaves there, so the stand-in
    /// leaves each setting as the program holds it in its settings, and a valid DATE.
    /// </summary>
    [ComVisible(true), Guid("85F9EF19-101D-4895-8111-424C871234EA"), InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface LicenseLayout
    {
        [return: MarshalAs(UnmanagedType.BStr)] string get_strLMServer();
        void set_strLMServer(ref IntPtr p0);
        [return: MarshalAs(UnmanagedType.BStr)] string get_strDBServer();
        void set_strDBServer(ref IntPtr p0);
        [return: MarshalAs(UnmanagedType.BStr)] string get_strDBName();
        void set_strDBName(ref IntPtr p0);
        bool ValidateKey(ref IntPtr pstrKey);
        bool CheckLicenseKey(ref IntPtr pstrLevel, ref IntPtr pstrKey, ref double pdteExpired);
    }

    /// <summary>The licence server's check. A licence server stand-in: it refuses every key.</summary>
    [ComVisible(true), Guid("D7A2F5AF-D053-425A-B7A5-6A436B469E31"), ClassInterface(ClassInterfaceType.None)]
    public class License : LicenseLayout
    {
        static void Keep(ref IntPtr argument, string setting) => argument = Marshal.StringToBSTR(Db.Setting(setting));

        public string get_strLMServer() => Db.Setting("LockManagerName");
        public void set_strLMServer(ref IntPtr p0) => Keep(ref p0, "LockManagerName");
        public string get_strDBServer() => Db.Setting("DBServerName");
        public void set_strDBServer(ref IntPtr p0) => Keep(ref p0, "DBServerName");
        public string get_strDBName() => Db.Setting("DatabaseName");
        public void set_strDBName(ref IntPtr p0) => Keep(ref p0, "DatabaseName");
        public bool ValidateKey(ref IntPtr pstrKey) => false;

        public bool CheckLicenseKey(ref IntPtr pstrLevel, ref IntPtr pstrKey, ref double pdteExpired)
        {
            pdteExpired = 0;
            return false;
        }
    }
}
