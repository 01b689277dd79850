// Stand-in for the ADODB interop library (Microsoft ActiveX Data Objects), which no package serves.
// Compile-only: the VELVEVO interop signatures name these two types; nothing here creates or calls them.
namespace ADODB
{
    public interface Connection
    {
    }

    public interface Recordset
    {
    }
}
