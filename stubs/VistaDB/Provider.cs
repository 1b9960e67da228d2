// Stand-in for VistaDB.Provider and VistaDB.DDA (an embedded database engine that no registry serves):
// the ADO.NET types the older generated code names, so that it compiles. No engine is present:
// opening a connection or packing a database throws NotSupportedException.
using System;
using System.Data;
using System.Data.Common;

namespace VistaDB.Provider
{
    public class VistaDBConnection : DbConnection
    {
        private ConnectionState state = ConnectionState.Closed;

        public VistaDBConnection() { }
        public VistaDBConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString { get; set; }
        public override string Database => "";
        public override string DataSource => "";
        public override string ServerVersion => "";
        public override ConnectionState State => state;

        public override void Open() => throw new NotSupportedException("The VistaDB engine is not available; the program's database is Firebird.");
        public override void Close() { state = ConnectionState.Closed; }
        public override void ChangeDatabase(string databaseName) => throw new NotSupportedException();
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) => throw new NotSupportedException();
        protected override DbCommand CreateDbCommand() => new VistaDBCommand { Connection = this };
    }

    public class VistaDBParameter : DbParameter
    {
        public override DbType DbType { get; set; } = DbType.String;
        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get; set; } = "";
        public override string SourceColumn { get; set; } = "";
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
        public override object Value { get; set; }
        public override int Size { get; set; }
        public override void ResetDbType() { DbType = DbType.String; }
    }

    public class VistaDBParameterCollection : DbParameterCollection
    {
        private readonly System.Collections.Generic.List<DbParameter> items = new System.Collections.Generic.List<DbParameter>();

        public override int Count => items.Count;
        public override object SyncRoot => items;
        public override int Add(object value) { items.Add((DbParameter)value); return items.Count - 1; }
        public override void AddRange(Array values) { foreach (object v in values) Add(v); }
        public override void Clear() => items.Clear();
        public override bool Contains(object value) => items.Contains((DbParameter)value);
        public override bool Contains(string value) => IndexOf(value) >= 0;
        public override void CopyTo(Array array, int index) => ((System.Collections.ICollection)items).CopyTo(array, index);
        public override System.Collections.IEnumerator GetEnumerator() => items.GetEnumerator();
        public override int IndexOf(object value) => items.IndexOf((DbParameter)value);
        public override int IndexOf(string parameterName) => items.FindIndex(p => p.ParameterName == parameterName);
        public override void Insert(int index, object value) => items.Insert(index, (DbParameter)value);
        public override void Remove(object value) => items.Remove((DbParameter)value);
        public override void RemoveAt(int index) => items.RemoveAt(index);
        public override void RemoveAt(string parameterName) => items.RemoveAt(IndexOf(parameterName));
        protected override DbParameter GetParameter(int index) => items[index];
        protected override DbParameter GetParameter(string parameterName) => items[IndexOf(parameterName)];
        protected override void SetParameter(int index, DbParameter value) => items[index] = value;
        protected override void SetParameter(string parameterName, DbParameter value) => items[IndexOf(parameterName)] = value;
    }

    public class VistaDBCommand : DbCommand
    {
        private readonly VistaDBParameterCollection parameters = new VistaDBParameterCollection();

        public VistaDBCommand() { }
        public VistaDBCommand(string commandText, VistaDBConnection connection) { CommandText = commandText; Connection = connection; }

        public override string CommandText { get; set; } = "";
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public new VistaDBConnection Connection { get; set; }
        public new VistaDBParameterCollection Parameters => parameters;

        protected override DbConnection DbConnection { get => Connection; set => Connection = (VistaDBConnection)value; }
        protected override DbParameterCollection DbParameterCollection => parameters;
        protected override DbTransaction DbTransaction { get; set; }

        public override void Cancel() { }
        public override void Prepare() { }
        public override int ExecuteNonQuery() => throw Unavailable();
        public override object ExecuteScalar() => throw Unavailable();
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => throw Unavailable();
        protected override DbParameter CreateDbParameter() => new VistaDBParameter();

        private static Exception Unavailable() => new NotSupportedException("The VistaDB engine is not available; the program's database is Firebird.");
    }

    public class VistaDBDataAdapter : DbDataAdapter
    {
        public VistaDBDataAdapter() { }
        public VistaDBDataAdapter(string selectCommandText, VistaDBConnection connection) { SelectCommand = new VistaDBCommand(selectCommandText, connection); }

        public new VistaDBCommand SelectCommand { get => (VistaDBCommand)base.SelectCommand; set => base.SelectCommand = value; }
        public new VistaDBCommand InsertCommand { get => (VistaDBCommand)base.InsertCommand; set => base.InsertCommand = value; }
        public new VistaDBCommand UpdateCommand { get => (VistaDBCommand)base.UpdateCommand; set => base.UpdateCommand = value; }
        public new VistaDBCommand DeleteCommand { get => (VistaDBCommand)base.DeleteCommand; set => base.DeleteCommand = value; }
    }

    public class VistaDBCommandBuilder : DbCommandBuilder
    {
        public VistaDBCommandBuilder(VistaDBDataAdapter adapter) { DataAdapter = adapter; }

        protected override void ApplyParameterInfo(DbParameter parameter, DataRow row, StatementType statementType, bool whereClause) { }
        protected override string GetParameterName(int parameterOrdinal) => "@p" + parameterOrdinal;
        protected override string GetParameterName(string parameterName) => "@" + parameterName;
        protected override string GetParameterPlaceholder(int parameterOrdinal) => "@p" + parameterOrdinal;
        protected override void SetRowUpdatingHandler(DbDataAdapter adapter) { }
    }
}

namespace VistaDB.DDA
{
    public interface IVistaDBDDA
    {
        void PackDatabase(string fileName, string encryptionPhrase, bool backup, object operationCallback);
    }

    public static class VistaDBEngine
    {
        public static DDAConnections Connections { get; } = new DDAConnections();
    }

    public class DDAConnections
    {
        public IVistaDBDDA OpenDDA() => throw new NotSupportedException("The VistaDB engine is not available; the program's database is Firebird.");
    }
}
