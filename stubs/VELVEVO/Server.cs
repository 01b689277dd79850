// Stand-in for the VELVEVO business-object COM server, which is not here. Mono's COM interop asks
// ole32's CoCreateInstance for each `New clsSELTAVOx` of the program; the stand-in libole32.so
// (ole32.c) calls Factory.Create, which makes the class below whose Guid is the requested CLSID and
// answers with its COM interface. The classes implement the interop library's own coclass
// interfaces, so the program's calls run through the interop unchanged. They do the server's work
// from the company database, through the same SQL Server (the program's settings DBServerName and
// DatabaseName). Members the program never calls do nothing beyond what the compiler demands.
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Runtime.InteropServices;

namespace VELVEVO.Server
{
    public static class Factory
    {
        /// <summary>Called from libole32.so: the COM interface <paramref name="iid"/> of a new object of class <paramref name="clsid"/>.</summary>
        public static IntPtr Create(IntPtr clsid, IntPtr iid)
        {
            var classId = (Guid)Marshal.PtrToStructure(clsid, typeof(Guid));
            var type = typeof(Factory).Assembly.GetTypes().FirstOrDefault(t => t.IsClass && t.IsDefined(typeof(GuidAttribute), false) && t.GUID == classId);
            if (type == null) return IntPtr.Zero;
            var unknown = Marshal.GetIUnknownForObject(Activator.CreateInstance(type));
            var interfaceId = (Guid)Marshal.PtrToStructure(iid, typeof(Guid));
            Marshal.QueryInterface(unknown, ref interfaceId, out IntPtr answer);
            Marshal.Release(unknown);
            return answer;
        }
    }

    /// <summary>The company database, as the program's own settings name it.</summary>
    internal static class Db
    {
        const string Key = @"HKEY_CURRENT_USER\SOFTWARE\SELTAVO\WELVAZO\";

        internal static string Setting(string name)
        {
            var value = Microsoft.Win32.Registry.GetValue(Key, name, "") as string ?? "";
            if (!value.StartsWith("protected:")) return value;
            var data = System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(value.Substring(10)), null,
                System.Security.Cryptography.DataProtectionScope.CurrentUser);
            return System.Text.Encoding.UTF8.GetString(data);
        }

        static SqlCommand Command(SqlConnection connection, string sql, object[] args)
        {
            var command = new SqlCommand(sql, connection);
            for (int i = 0; i < args.Length; i++) command.Parameters.AddWithValue("@p" + i, args[i] ?? DBNull.Value);
            return command;
        }

        /// <summary>Read once: the server is set up with the program's database when it starts.</summary>
        static readonly Lazy<string> ConnectionString = new Lazy<string>(() =>
            "Data Source=" + Setting("DBServerName") + ";Database=" + Setting("DatabaseName") + ";User ID=velvevo;Password=server;");

        static SqlConnection Open()
        {
            var connection = new SqlConnection(ConnectionString.Value);
            connection.Open();
            return connection;
        }

        public static DataTable Query(string sql, params object[] args)
        {
            using (var connection = Open())
            {
                var table = new DataTable();
                table.Load(Command(connection, sql, args).ExecuteReader());
                return table;
            }
        }

        public static DataRow Row(string sql, params object[] args) => Query(sql, args).Rows.Cast<DataRow>().FirstOrDefault();

        public static void Execute(string sql, params object[] args)
        {
            using (var connection = Open()) Command(connection, sql, args).ExecuteNonQuery();
        }

        public static int Int(object value) => value == null || value is DBNull ? 0 : Convert.ToInt32(value);
        public static decimal Dec(object value) => value == null || value is DBNull ? 0m : Convert.ToDecimal(value);
    }
}
