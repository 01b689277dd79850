Imports System.Runtime.InteropServices
Imports VELVEVO

''' <summary>
''' The interop library holds what the program creates: each coclass interface that the program
''' news up names its Class type and carries the Guid of its default interface.
''' </summary>
Public Class InteropTests

    <Theory>
    <InlineData(GetType(clsSELTAVOCustomers), GetType(clsSELTAVOCustomersClass), GetType(_clsSELTAVOCustomers))>
    <InlineData(GetType(clsSELTAVOCustomer), GetType(clsSELTAVOCustomerClass), GetType(_clsSELTAVOCustomer))>
    <InlineData(GetType(clsSELTAVOItem), GetType(clsSELTAVOItemClass), GetType(_clsSELTAVOItem))>
    <InlineData(GetType(clsSELTAVOPrice), GetType(clsSELTAVOPriceClass), GetType(_clsSELTAVOPrice))>
    <InlineData(GetType(clsSELTAVOSalesOrder), GetType(clsSELTAVOSalesOrderClass), GetType(_clsSELTAVOSalesOrder))>
    <InlineData(GetType(clsSELTAVOCompany), GetType(clsSELTAVOCompanyClass), GetType(_clsSELTAVOCompany))>
    <InlineData(GetType(clsSELTAVOLicense), GetType(clsSELTAVOLicenseClass), GetType(_clsSELTAVOLicense))>
    Public Sub CoclassInterfaceNamesItsClass(ByVal coclass As Type, ByVal implementation As Type, ByVal defaultInterface As Type)
        Dim attribute As CoClassAttribute = coclass.GetCustomAttributes(GetType(CoClassAttribute), False).Cast(Of CoClassAttribute).Single()
        Assert.Equal(implementation, attribute.CoClass)
        Assert.True(coclass.IsImport)
        Assert.Equal(defaultInterface.GUID, coclass.GUID)
        Assert.True(coclass.IsAssignableFrom(implementation))
    End Sub

End Class
