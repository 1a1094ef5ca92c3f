// Stand-in for Advantage.Data.Provider (its database server cannot be had here): the classes the code names,
// on System.Data.Common. No Advantage server is ever reachable, so Open fails with the provider's message and
// the callers' error paths run.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace Advantage.Data.Provider
{
    public class AdsException : DbException
    {
        public AdsException(string message, int number) : base(message) { Number = number; }
        public int Number { get; }
    }

    public class AdsConnection : DbConnection
    {
        ConnectionState state = ConnectionState.Closed;
        public AdsConnection() { }
        public AdsConnection(string connectionString) { ConnectionString = connectionString; }
        public override string ConnectionString { get; set; }
        public override string Database => "";
        public override string DataSource => "";
        public override string ServerVersion => "";
        public override ConnectionState State => state;
        public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }
        public override void Close() { state = ConnectionState.Closed; }
        /// <summary>
        /// Open always throws AdsException with number 6420 in this stub and leaves State Closed,
        /// unlike the real provider, which opens a connection to an Advantage server.
        /// </summary>
        public override void Open()
        {
            throw new AdsException("Error 6420:  The Discovery process for the Advantage Database Server failed.  Unable to connect to the Advantage Database Server.", 6420);
        }
        /// <summary>
        /// No transaction can begin here, since no connection ever opens; the real provider begins
        /// one on an open connection.
        /// </summary>
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) { throw new InvalidOperationException("The connection is not open."); }
        protected override DbCommand CreateDbCommand() { return new AdsCommand("", this); }
    }

    public class AdsCommand : DbCommand
    {
        readonly AdsParameterCollection parameters = new AdsParameterCollection();
        public AdsCommand() { }
        public AdsCommand(string commandText, AdsConnection connection) { CommandText = commandText; DbConnection = connection; }
        public override string CommandText { get; set; }
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        protected override DbConnection DbConnection { get; set; }
        protected override DbParameterCollection DbParameterCollection => parameters;
        protected override DbTransaction DbTransaction { get; set; }
        public new AdsParameterCollection Parameters => parameters;
        public override void Cancel() { }
        public override void Prepare() { }
        protected override DbParameter CreateDbParameter() { return new AdsParameter(); }
        static Exception NotOpen() { return new InvalidOperationException("The connection is not open."); }
        /// <summary>
        /// Every execute call throws InvalidOperationException in this stub, whatever the
        /// connection, unlike the real AdsCommand, which runs the command on an open connection.
        /// </summary>
        public override int ExecuteNonQuery() { throw NotOpen(); }
        public override object ExecuteScalar() { throw NotOpen(); }
        public new AdsDataReader ExecuteReader() { throw NotOpen(); }
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) { throw NotOpen(); }
    }

    public class AdsParameter : DbParameter
    {
        public AdsParameter() { }
        public AdsParameter(string parameterName, object value) { ParameterName = parameterName; Value = value; }
        public override DbType DbType { get; set; }
        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get; set; }
        public override int Size { get; set; }
        public override string SourceColumn { get; set; }
        public override bool SourceColumnNullMapping { get; set; }
        public override object Value { get; set; }
        public override void ResetDbType() { DbType = DbType.String; }
    }

    public class AdsParameterCollection : DbParameterCollection
    {
        readonly List<AdsParameter> items = new List<AdsParameter>();
        public override int Count => items.Count;
        public override object SyncRoot => ((ICollection)items).SyncRoot;
        public override int Add(object value) { items.Add((AdsParameter)value); return items.Count - 1; }
        public override void AddRange(Array values) { foreach (object o in values) Add(o); }
        public override void Clear() { items.Clear(); }
        public override bool Contains(object value) { return items.Contains(value as AdsParameter); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)items).CopyTo(array, index); }
        public override IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public override int IndexOf(object value) { return items.IndexOf(value as AdsParameter); }
        public override int IndexOf(string parameterName) { return items.FindIndex(p => p.ParameterName == parameterName); }
        public override void Insert(int index, object value) { items.Insert(index, (AdsParameter)value); }
        public override void Remove(object value) { items.Remove(value as AdsParameter); }
        public override void RemoveAt(int index) { items.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { items.RemoveAt(IndexOf(parameterName)); }
        protected override DbParameter GetParameter(int index) { return items[index]; }
        protected override DbParameter GetParameter(string parameterName) { return items[IndexOf(parameterName)]; }
        protected override void SetParameter(int index, DbParameter value) { items[index] = (AdsParameter)value; }
        protected override void SetParameter(string parameterName, DbParameter value) { items[IndexOf(parameterName)] = (AdsParameter)value; }
    }

    public class AdsDataAdapter : DbDataAdapter { }

    /// <summary>A reader over no rows: no Advantage command is ever executed here.</summary>
    public class AdsDataReader : DbDataReader
    {
        static Exception NoRow() { return new InvalidOperationException("No data exists for the row."); }
        public override bool GetBoolean(int i) { throw NoRow(); } public override byte GetByte(int i) { throw NoRow(); }
        public override long GetBytes(int i, long o, byte[] b, int bo, int l) { throw NoRow(); } public override char GetChar(int i) { throw NoRow(); }
        public override long GetChars(int i, long o, char[] b, int bo, int l) { throw NoRow(); } public override string GetDataTypeName(int i) { throw NoRow(); }
        public override DateTime GetDateTime(int i) { throw NoRow(); } public override decimal GetDecimal(int i) { throw NoRow(); }
        public override double GetDouble(int i) { throw NoRow(); } public override Type GetFieldType(int i) { throw NoRow(); }
        public override float GetFloat(int i) { throw NoRow(); } public override Guid GetGuid(int i) { throw NoRow(); }
        public override short GetInt16(int i) { throw NoRow(); } public override int GetInt32(int i) { throw NoRow(); } public override long GetInt64(int i) { throw NoRow(); }
        public override string GetName(int i) { throw NoRow(); } public override int GetOrdinal(string n) { throw NoRow(); } public override string GetString(int i) { throw NoRow(); }
        public override object GetValue(int i) { throw NoRow(); } public override int GetValues(object[] v) { throw NoRow(); } public override bool IsDBNull(int i) { throw NoRow(); }
        public override int FieldCount => 0; public override object this[int i] => throw NoRow(); public override object this[string n] => throw NoRow();
        public override int RecordsAffected => 0; public override bool HasRows => false; public override bool IsClosed => true;
        /// <summary>
        /// Read always gives false and every getter throws, unlike the real reader, which returns
        /// the rows a query produced.
        /// </summary>
        public override bool NextResult() { return false; } public override bool Read() { return false; } public override int Depth => 0;
        public override IEnumerator GetEnumerator() { return new List<object>().GetEnumerator(); }
    }
}
