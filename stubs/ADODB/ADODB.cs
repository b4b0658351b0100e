// Stand-in for Microsoft ActiveX Data Objects (ADODB) over a Jet .mdb: the members the add-in calls, on a SQLite file through Mono.Data.Sqlite (client cursors only).
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace ADODB
{
    public enum CursorTypeEnum { adOpenUnspecified = -1, adOpenKeyset = 1, adOpenStatic = 3 }
    public enum LockTypeEnum { adLockUnspecified = -1, adLockReadOnly = 1, adLockOptimistic = 3, adLockBatchOptimistic = 4 }
    public enum CursorLocationEnum { adUseServer = 2, adUseClient = 3 }
    public enum ObjectStateEnum { adStateClosed = 0, adStateOpen = 1 }
    public enum AffectEnum { adAffectCurrent = 1, adAffectAll = 3 }
    public enum ParameterDirectionEnum { adParamInput = 1 }
    public enum DataTypeEnum { adEmpty = 0, adInteger = 3, adVarWChar = 202, adLongVarWChar = 203 }

    [SqliteFunction(Name = "JetLeft", Arguments = 2, FuncType = FunctionType.Scalar)]
    class JetLeft : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            var s = a[0] as string; int n = Convert.ToInt32(a[1]);
            return s == null || s.Length <= n ? a[0] : s.Substring(0, n);
        }
    }

    static class Jet
    {
        const RegexOptions IC = RegexOptions.IgnoreCase;
        // Jet SQL -> SQLite: @@IDENTITY, & concatenation, Left/Chr, True/False (compared in WHERE as Jet's nonzero/zero)
        public static string Sql(string s)
        {
            var lits = new List<string>();
            s = Regex.Replace(s, "'(?:[^']|'')*'", m => { lits.Add(m.Value); return "\u0001" + (lits.Count - 1) + "\u0001"; });
            s = Regex.Replace(s, @"@@IDENTITY\b", "last_insert_rowid()", IC).Replace("&", "||");
            s = Regex.Replace(s, @"\b(Left|Chr)(?=\s*\()", m => m.Length == 4 ? "JetLeft" : "char", IC);
            var w = Regex.Match(s, @"\bWHERE\b", IC);
            if (w.Success)
                s = s.Substring(0, w.Index) + Regex.Replace(s.Substring(w.Index), @"(<>|=)\s*(True|False)\b",
                    m => (m.Groups[1].Value == "=") == m.Groups[2].Value.Equals("True", StringComparison.OrdinalIgnoreCase) ? "<> 0" : "= 0", IC);
            s = Regex.Replace(s, @"\b(True|False)\b", m => m.Value.Equals("True", StringComparison.OrdinalIgnoreCase) ? "1" : "0", IC);
            return Regex.Replace(s, "\u0001(\\d+)\u0001", m => lits[int.Parse(m.Groups[1].Value)]);
        }
    }

    public class Connection
    {
        internal SqliteConnection Db;
        static Connection() { SqliteFunction.RegisterFunction(typeof(JetLeft)); }
        public CursorLocationEnum CursorLocation { get; set; } = CursorLocationEnum.adUseServer;
        public int State { get { return Db == null ? 0 : 1; } }

        public void Open(string ConnectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = ConnectionString };
            object mode;
            var db = new SqliteConnection(new SqliteConnectionStringBuilder
            {
                DataSource = (string)b["Data Source"], FailIfMissing = true,
                ReadOnly = b.TryGetValue("Mode", out mode) && string.Equals(((string)mode).Trim(), "Read", StringComparison.OrdinalIgnoreCase)
            }.ConnectionString);
            db.Open();
            Db = db;
        }

        public void Close() { Db.Dispose(); Db = null; }

        public Recordset Execute(string CommandText) { object n = null; return Execute(CommandText, ref n); }

        public Recordset Execute(string CommandText, ref object RecordsAffected)
        {
            var rs = new Recordset();
            RecordsAffected = rs.Load(this, CommandText, LockTypeEnum.adLockReadOnly, new object[0]);
            return rs;
        }

        internal T Query<T>(string sql, IEnumerable<object> args, Func<SqliteDataReader, T> f)
        {
            if (Db == null) throw new InvalidOperationException("The connection is closed.");
            using (var c = Db.CreateCommand())
            {
                c.CommandText = sql;
                foreach (var a in args) c.Parameters.Add(new SqliteParameter { Value = a ?? DBNull.Value });
                using (var r = c.ExecuteReader()) return f(r);
            }
        }

        internal int Run(string sql, params object[] args) { return Query(sql, args, r => { while (r.Read()) { } return r.RecordsAffected; }); }
    }

    class Row
    {
        public object[] V, Old; public bool[] Changed; public long Rid; public bool New, Deleted;
        public bool Pending { get { return New || Deleted || Changed.Contains(true); } }
    }

    public class Recordset
    {
        Connection conn; string src, table; LockTypeEnum lockType; object[] args;
        internal List<string> Names = new List<string>();
        List<Row> all = new List<Row>(), view = new List<Row>();
        int pos; object filter = "";

        public Recordset() { Fields = new Fields(this); }
        public Fields Fields { get; private set; }
        public Field this[object Index] { get { return Fields[Index]; } }
        public Connection ActiveConnection { get { return conn; } set { conn = value; } }
        public bool EOF { get { return pos >= view.Count; } }
        public bool BOF { get { return view.Count == 0; } }
        public int RecordCount { get { return view.Count; } }
        bool Batch { get { return lockType == LockTypeEnum.adLockBatchOptimistic; } }

        internal Row Cur
        {
            get { if (pos < 0 || pos >= view.Count) throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted."); return view[pos]; }
        }

        public void Open(string Source, Connection ActiveConnection, CursorTypeEnum CursorType = CursorTypeEnum.adOpenUnspecified, LockTypeEnum LockType = LockTypeEnum.adLockUnspecified)
        {
            Load(ActiveConnection, Source, LockType, new object[0]);
        }

        internal int Load(Connection c, string sql, LockTypeEnum lt, object[] a)
        {
            conn = c; src = sql; lockType = lt; args = a;
            sql = Jet.Sql(sql);
            var m = Regex.Match(sql, @"^\s*SELECT\s+(?!DISTINCT\b).*?\bFROM\s+\[?(\w+)\]?\s*(WHERE\b.*|ORDER\b.*)?$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            table = lt > LockTypeEnum.adLockReadOnly && m.Success ? m.Groups[1].Value : null;
            if (table != null) sql = "SELECT rowid AS __rid, " + sql.Substring(sql.IndexOf("SELECT", StringComparison.OrdinalIgnoreCase) + 6);
            int off = table == null ? 0 : 1;
            all.Clear(); Names.Clear();
            return c.Query(sql, a, r =>
            {
                for (int i = off; i < r.FieldCount; i++) Names.Add(r.GetName(i));
                while (r.Read())
                {
                    var v = new object[Names.Count];
                    for (int i = 0; i < v.Length; i++) v[i] = Norm(r.GetValue(i + off));
                    all.Add(new Row { V = v, Changed = new bool[v.Length], Rid = off == 1 ? r.GetInt64(0) : 0 });
                }
                Rebuild();
                return r.RecordsAffected;
            });
        }

        static object Norm(object v)
        {
            return v is long && (long)v >= int.MinValue && (long)v <= int.MaxValue ? (object)(int)(long)v : v ?? DBNull.Value;
        }

        void Rebuild()
        {
            var f = filter as string;
            var conds = string.IsNullOrEmpty(f) ? null : Parse(f);
            view = all.Where(r => !r.Deleted && (conds == null || Match(r, conds))).ToList();
            pos = 0;
        }

        void Leave() { if (!Batch && pos < view.Count) Flush(view[pos]); }

        public void MoveFirst() { Leave(); pos = 0; }
        public void MoveNext() { Leave(); if (pos < view.Count) pos++; }
        public void Requery() { Leave(); Load(conn, src, lockType, args); }
        public void Close() { Leave(); all.Clear(); view.Clear(); Names.Clear(); }
        public void Update() { if (!Batch) Flush(Cur); }
        public void CancelUpdate()
        {
            var r = Cur;
            if (r.New) { all.Remove(r); view.RemoveAt(pos); }
            else if (r.Old != null) { r.V = r.Old; r.Old = null; r.Changed = new bool[Names.Count]; }
        }
        public void UpdateBatch(AffectEnum AffectRecords = AffectEnum.adAffectAll) { foreach (var r in all.ToList()) Flush(r); }

        public object Filter
        {
            get { return filter; }
            set { Leave(); filter = value is string ? value : ""; Rebuild(); }
        }

        public void Find(string Criteria)
        {
            Leave();
            var conds = Parse(Criteria);
            while (pos < view.Count && !Match(view[pos], conds)) pos++;
        }

        public void AddNew()
        {
            Leave();
            var r = new Row { V = Enumerable.Repeat((object)DBNull.Value, Names.Count).ToArray(), Changed = new bool[Names.Count], New = true };
            all.Add(r); view.Add(r); pos = view.Count - 1;
        }

        public void Delete(AffectEnum AffectRecords = AffectEnum.adAffectCurrent)
        {
            var r = Cur; r.Deleted = true;
            view.RemoveAt(pos);
            if (!Batch) Flush(r);
        }

        void Flush(Row r)
        {
            if (!r.Pending) return;
            if (table == null || conn == null) throw new InvalidOperationException("The recordset is not updatable or has no connection.");
            var ch = Enumerable.Range(0, Names.Count).Where(i => r.Changed[i]).ToList();
            if (r.Deleted) { if (!r.New) conn.Run("DELETE FROM [" + table + "] WHERE rowid = ?", r.Rid); all.Remove(r); return; }
            if (r.New)
            {
                conn.Run(ch.Count == 0 ? "INSERT INTO [" + table + "] DEFAULT VALUES" :
                    "INSERT INTO [" + table + "] (" + string.Join(", ", ch.Select(i => "[" + Names[i] + "]")) + ") VALUES (" + string.Join(", ", ch.Select(i => "?")) + ")",
                    ch.Select(i => r.V[i]).ToArray());
                r.Rid = conn.Query("SELECT last_insert_rowid()", new object[0], rd => { rd.Read(); return rd.GetInt64(0); });
                r.New = false;
                conn.Query("SELECT * FROM [" + table + "] WHERE rowid = ?", new object[] { r.Rid }, rd =>
                {
                    if (rd.Read())
                        for (int i = 0; i < rd.FieldCount; i++)
                        {
                            int k = Names.FindIndex(n => string.Equals(n, rd.GetName(i), StringComparison.OrdinalIgnoreCase));
                            if (k >= 0) r.V[k] = Norm(rd.GetValue(i));
                        }
                    return 0;
                });
            }
            else
                conn.Run("UPDATE [" + table + "] SET " + string.Join(", ", ch.Select(i => "[" + Names[i] + "] = ?")) + " WHERE rowid = ?",
                    ch.Select(i => r.V[i]).Concat(new object[] { r.Rid }).ToArray());
            r.Changed = new bool[Names.Count]; r.Old = null;
        }

        // ADO filter/find criteria: Col op value [AND ...], value a 'string', number, True/False or NULL
        List<Tuple<int, string, object>> Parse(string s)
        {
            var res = new List<Tuple<int, string, object>>();
            foreach (Match m in Regex.Matches(s, @"\G\s*\[?(\w+)\]?\s*(<=|>=|<>|=|<|>)\s*('(?:[^']|'')*'|[^\s]+)\s*(?:AND\b|$)", RegexOptions.IgnoreCase))
            {
                string v = m.Groups[3].Value;
                object val = v.StartsWith("'") ? v.Substring(1, v.Length - 2).Replace("''", "'")
                    : v.Equals("NULL", StringComparison.OrdinalIgnoreCase) ? null
                    : v.Equals("True", StringComparison.OrdinalIgnoreCase) ? true : v.Equals("False", StringComparison.OrdinalIgnoreCase) ? false
                    : (object)double.Parse(v, CultureInfo.InvariantCulture);
                res.Add(Tuple.Create(Fields.IndexOf(m.Groups[1].Value), m.Groups[2].Value, val));
                if (m.Index + m.Length == s.Length) return res;
            }
            throw new ArgumentException("Unsupported filter or find criteria: " + s);
        }

        static bool Match(Row r, List<Tuple<int, string, object>> conds)
        {
            foreach (var c in conds)
            {
                object v = r.V[c.Item1];
                if (v is DBNull || c.Item3 == null) { if ((c.Item2 == "=") != (v is DBNull && c.Item3 == null)) return false; continue; }
                int d = c.Item3 is string ? string.Compare(Convert.ToString(v, CultureInfo.InvariantCulture), (string)c.Item3, StringComparison.OrdinalIgnoreCase)
                    : Convert.ToDouble(v, CultureInfo.InvariantCulture).CompareTo(Convert.ToDouble(c.Item3));
                bool ok = c.Item2 == "=" ? d == 0 : c.Item2 == "<>" ? d != 0 : c.Item2 == "<" ? d < 0 : c.Item2 == ">" ? d > 0 : c.Item2 == "<=" ? d <= 0 : d >= 0;
                if (!ok) return false;
            }
            return true;
        }
    }

    public class Fields
    {
        readonly Recordset rs;
        readonly Dictionary<string, Field> cache = new Dictionary<string, Field>(StringComparer.OrdinalIgnoreCase);
        internal Fields(Recordset owner) { rs = owner; }

        internal int IndexOf(string name)
        {
            int i = rs.Names.FindIndex(n => string.Equals(n, name, StringComparison.OrdinalIgnoreCase));
            if (i < 0) throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " + name);
            return i;
        }

        public Field this[object Index]
        {
            get
            {
                string name = Index is string ? (string)Index : rs.Names[Convert.ToInt32(Index)];
                IndexOf(name);
                Field f;
                if (!cache.TryGetValue(name, out f)) cache[name] = f = new Field(rs, name);
                return f;
            }
        }
    }

    public class Field
    {
        readonly Recordset rs; readonly string name;
        object chunkRow; int chunkPos;
        internal Field(Recordset owner, string n) { rs = owner; name = n; }
        int Ix { get { return rs.Fields.IndexOf(name); } }

        public object Value
        {
            get { return rs.Cur.V[Ix]; }
            set { var r = rs.Cur; if (r.Old == null) r.Old = (object[])r.V.Clone(); r.V[Ix] = value ?? DBNull.Value; r.Changed[Ix] = true; }
        }

        public int ActualSize
        {
            get { var v = Value; return v is byte[] ? ((byte[])v).Length : v is string ? ((string)v).Length : 0; }
        }

        public byte[] GetChunk(int Length)
        {
            var b = Value as byte[];
            if (chunkRow != rs.Cur || chunkPos < 0) { chunkRow = rs.Cur; chunkPos = 0; }
            int n = b == null ? 0 : Math.Min(Length, b.Length - chunkPos);
            if (n <= 0) return null;
            var res = new byte[n];
            Array.Copy(b, chunkPos, res, 0, n);
            chunkPos += n;
            return res;
        }

        public void AppendChunk(object Data)
        {
            var add = (byte[])Data;
            if (chunkRow != rs.Cur || chunkPos >= 0) { chunkRow = rs.Cur; chunkPos = -1; Value = add; return; }
            Value = ((byte[])Value).Concat(add).ToArray();
        }
    }

    public class Parameter { public object Value { get; set; } }

    public class Parameters
    {
        internal readonly List<Parameter> Items = new List<Parameter>();
        public void Append(Parameter Object) { Items.Add(Object); }
    }

    public class Command
    {
        public Connection ActiveConnection { get; set; }
        public string CommandText { get; set; }
        public Parameters Parameters { get; } = new Parameters();

        public Parameter CreateParameter(string Name = "", DataTypeEnum Type = DataTypeEnum.adEmpty, ParameterDirectionEnum Direction = ParameterDirectionEnum.adParamInput, int Size = 0, object Value = null)
        {
            return new Parameter { Value = Value };
        }

        public Recordset Execute()
        {
            var rs = new Recordset();
            rs.Load(ActiveConnection, CommandText, LockTypeEnum.adLockReadOnly, Parameters.Items.Select(p => p.Value).ToArray());
            return rs;
        }
    }
}
