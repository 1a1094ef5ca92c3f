// Stand-in for Advantage.Data.Provider (its database server cannot be had here); laid from the compile-only skeleton.
namespace Advantage.Data.Provider
{
    public class AdsCommand : System.ComponentModel.Component
    {
        public AdsCommand() { }
        public AdsCommand(object arg0, params object[] args) : this() { }
        public object ExecuteReader(params object[] args) { return null; }
        public object Parameters { get; set; }
    }

    public class AdsConnection : System.ComponentModel.Component
    {
        public AdsConnection() { }
        public AdsConnection(object arg0, params object[] args) : this() { }
        public object Open(params object[] args) { return null; }
    }

    public class AdsDataAdapter
    {
        public AdsDataAdapter() { }
    }

    public class AdsDataReader : System.Data.Common.DbDataReader
    {
        public AdsDataReader() { }
        static System.Exception NS() { return new System.NotSupportedException("Advantage provider not available"); }
        public override bool GetBoolean(int i) { throw NS(); } public override byte GetByte(int i) { throw NS(); }
        public override long GetBytes(int i, long o, byte[] b, int bo, int l) { throw NS(); } public override char GetChar(int i) { throw NS(); }
        public override long GetChars(int i, long o, char[] b, int bo, int l) { throw NS(); } public override string GetDataTypeName(int i) { throw NS(); }
        public override System.DateTime GetDateTime(int i) { throw NS(); } public override decimal GetDecimal(int i) { throw NS(); }
        public override double GetDouble(int i) { throw NS(); } public override System.Type GetFieldType(int i) { throw NS(); }
        public override float GetFloat(int i) { throw NS(); } public override System.Guid GetGuid(int i) { throw NS(); }
        public override short GetInt16(int i) { throw NS(); } public override int GetInt32(int i) { throw NS(); } public override long GetInt64(int i) { throw NS(); }
        public override string GetName(int i) { throw NS(); } public override int GetOrdinal(string n) { throw NS(); } public override string GetString(int i) { throw NS(); }
        public override object GetValue(int i) { throw NS(); } public override int GetValues(object[] v) { throw NS(); } public override bool IsDBNull(int i) { throw NS(); }
        public override int FieldCount => 0; public override object this[int i] => null; public override object this[string n] => null;
        public override int RecordsAffected => 0; public override bool HasRows => false; public override bool IsClosed => true;
        public override bool NextResult() { return false; } public override bool Read() { return false; } public override int Depth => 0;
        public override System.Collections.IEnumerator GetEnumerator() { throw NS(); }
    }

    public class AdsParameter
    {
        public AdsParameter() { }
        public AdsParameter(object arg0, params object[] args) : this() { }
    }
}
