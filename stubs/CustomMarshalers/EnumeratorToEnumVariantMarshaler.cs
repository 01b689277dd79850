// Stand-in for the marshaler of Mono's CustomMarshalers.dll that turns a COM collection's enumerator
// into an IEnumerator and back (For Each over a VELVEVO collection). Both sides of the VELVEVO server
// stand-in run in this process, so the COM pointer is the object's own COM wrapper.
using System.Collections;
using System.Runtime.InteropServices;

namespace System.Runtime.InteropServices.CustomMarshalers
{
    public class EnumeratorToEnumVariantMarshaler : ICustomMarshaler
    {
        static readonly EnumeratorToEnumVariantMarshaler Instance = new EnumeratorToEnumVariantMarshaler();

        public static ICustomMarshaler GetInstance(string cookie) => Instance;

        public object MarshalNativeToManaged(IntPtr pNativeData) => (IEnumerator)Marshal.GetObjectForIUnknown(pNativeData);

        public IntPtr MarshalManagedToNative(object ManagedObj) => Marshal.GetIUnknownForObject(ManagedObj);

        public void CleanUpNativeData(IntPtr pNativeData) { }

        public void CleanUpManagedData(object ManagedObj) { }

        public int GetNativeDataSize() => -1;
    }
}
