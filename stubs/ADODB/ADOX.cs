// Stand-in for Microsoft ADO Extensions for DDL (ADOX) over a Jet .mdb: catalog, tables, columns, keys and indexes the add-in uses, as real SQLite tables and indexes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;

namespace ADOX
{
    public enum DataTypeEnum { adInteger = 3, adBoolean = 11, adVarWChar = 202, adLongVarWChar = 203, adLongVarBinary = 205 }
    public enum KeyTypeEnum { adKeyPrimary = 1, adKeyForeign = 2, adKeyUnique = 3 }

    public class Catalog
    {
        public ADODB.Connection ActiveConnection { get; set; }
        public Tables Tables { get { return new Tables(this); } }
        internal int Run(string sql, params object[] a) { return ActiveConnection.Run(sql, a); }
        internal List<object[]> Rows(string sql, params object[] a)
        {
            return ActiveConnection.Query(sql, a, r =>
            {
                var l = new List<object[]>();
                while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); l.Add(v); }
                return l;
            });
        }
    }

    public class Tables
    {
        readonly Catalog cat;
        internal Tables(Catalog c) { cat = c; }

        public Table this[object Item]
        {
            get
            {
                var r = cat.Rows("SELECT name FROM sqlite_master WHERE type = 'table' AND name = ? COLLATE NOCASE", Item);
                if (r.Count == 0) throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name: " + Item);
                return new Table { Name = (string)r[0][0], Cat = cat };
            }
        }

        public void Append(object Item)
        {
            var t = (Table)Item;
            var auto = t.Columns.Items.FirstOrDefault(c => true.Equals(c.Prop("AutoIncrement")));
            var defs = t.Columns.Items.Select(c => c.Def(false)).Concat(t.Keys.Items.Where(k => k.Type != KeyTypeEnum.adKeyUnique &&
                !(auto != null && k.Type == KeyTypeEnum.adKeyPrimary && k.Columns.Items.Count == 1 && k.Columns.Items[0].Name == auto.Name)).Select(k =>
                "CONSTRAINT [" + k.Name + "] " + (k.Type == KeyTypeEnum.adKeyPrimary ? "PRIMARY" : "FOREIGN") + " KEY (" + k.Columns.List() + ")" +
                (k.Type == KeyTypeEnum.adKeyForeign ? " REFERENCES [" + k.RelatedTable + "] ([" + k.RelatedColumn + "])" : "")));
            cat.Run("CREATE TABLE [" + t.Name + "] (" + string.Join(", ", defs) + ")");
            t.Cat = cat;
            foreach (var k in t.Keys.Items.Where(k => k.Type == KeyTypeEnum.adKeyUnique)) t.CreateIndex(k.Name, true, k.Columns);
            foreach (var i in t.Indexes.Items) t.CreateIndex(i.Name, i.Unique || i.PrimaryKey, i.Columns);
        }
    }

    public class Table
    {
        internal Catalog Cat;
        Columns cols; Keys keys; Indexes idx;
        public string Name { get; set; }

        public Columns Columns
        {
            get
            {
                if (cols != null) return cols;
                cols = new Columns(this);
                if (Cat != null)
                    foreach (var r in Cat.Rows("PRAGMA table_info([" + Name + "])"))
                    {
                        var m = Regex.Match((string)r[2], @"\((\d+)\)");
                        cols.Items.Add(new Column { Name = (string)r[1], DefinedSize = m.Success ? int.Parse(m.Groups[1].Value) : 0, Table = this });
                    }
                return cols;
            }
        }

        public Keys Keys
        {
            get
            {
                if (keys != null) return keys;
                keys = new Keys(this);
                if (Cat != null)
                {
                    var pk = new Key { Name = "PrimaryKey", Type = KeyTypeEnum.adKeyPrimary };
                    foreach (var r in Cat.Rows("PRAGMA table_info([" + Name + "])").Where(r => Convert.ToInt64(r[5]) > 0)) pk.Columns.Append(r[1]);
                    if (pk.Columns.Count > 0) keys.Items.Add(pk);
                    foreach (var r in Cat.Rows("PRAGMA index_list([" + Name + "])").Where(r => Convert.ToInt64(r[2]) == 1 && (string)r[3] != "pk"))
                    {
                        var k = new Key { Name = (string)r[1], Type = KeyTypeEnum.adKeyUnique };
                        foreach (var c in Cat.Rows("PRAGMA index_info([" + r[1] + "])")) k.Columns.Append(c[2]);
                        keys.Items.Add(k);
                    }
                }
                return keys;
            }
        }

        public Indexes Indexes { get { return idx ?? (idx = new Indexes(this)); } }

        internal void CreateIndex(string name, bool unique, Columns c)
        {
            Cat.Run("CREATE " + (unique ? "UNIQUE " : "") + "INDEX [" + name + "] ON [" + Name + "] (" + c.List() + ")");
        }
    }

    public class Columns
    {
        readonly Table owner;
        internal readonly List<Column> Items = new List<Column>();
        internal Columns(Table t) { owner = t; }
        public int Count { get { return Items.Count; } }
        internal string List() { return string.Join(", ", Items.Select(c => "[" + c.Name + "]")); }

        public Column this[object Item]
        {
            get
            {
                var c = Item is string ? Items.FirstOrDefault(x => string.Equals(x.Name, (string)Item, StringComparison.OrdinalIgnoreCase)) : Items[Convert.ToInt32(Item)];
                if (c == null) throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name: " + Item);
                return c;
            }
        }

        public void Append(object Item, DataTypeEnum Type = DataTypeEnum.adVarWChar, int DefinedSize = 0)
        {
            var c = Item as Column ?? new Column { Name = (string)Item, Type = Type, DefinedSize = DefinedSize };
            if (owner != null && owner.Cat != null) owner.Cat.Run("ALTER TABLE [" + owner.Name + "] ADD COLUMN " + c.Def(true));
            c.Table = owner;
            Items.Add(c);
        }

        public void Delete(object Item)
        {
            var c = this[Item];
            if (owner != null && owner.Cat != null) owner.Cat.Run("ALTER TABLE [" + owner.Name + "] DROP COLUMN [" + c.Name + "]");
            Items.Remove(c);
        }
    }

    public class Column
    {
        internal Table Table;
        public string Name { get; set; }
        public DataTypeEnum Type { get; set; } = DataTypeEnum.adVarWChar;
        public int DefinedSize { get; set; }
        public Catalog ParentCatalog { get; set; }
        public Properties Properties { get; private set; }
        public Column() { Properties = new Properties(this); }
        internal object Prop(string n) { return Properties.Find(n); }

        internal string Def(bool alter)
        {
            if (true.Equals(Prop("AutoIncrement"))) return "[" + Name + "] INTEGER PRIMARY KEY AUTOINCREMENT";
            string s = "[" + Name + "] " + (Type == DataTypeEnum.adInteger ? "INTEGER" : Type == DataTypeEnum.adBoolean ? "BOOLEAN"
                : Type == DataTypeEnum.adVarWChar ? "VARCHAR(" + (DefinedSize > 0 ? DefinedSize : 255) + ") COLLATE NOCASE"
                : Type == DataTypeEnum.adLongVarWChar ? "TEXT COLLATE NOCASE" : Type == DataTypeEnum.adLongVarBinary ? "BLOB"
                : Fail());
            object d = Prop("Default");
            if (d != null)
            {
                string t = Convert.ToString(d, System.Globalization.CultureInfo.InvariantCulture);
                s += " DEFAULT " + (Type == DataTypeEnum.adBoolean ? (Regex.IsMatch(t, "^(Yes|True|On|-?1)$", RegexOptions.IgnoreCase) ? "1" : "0")
                    : d is string ? "'" + t.Replace("'", "''") + "'" : t);
            }
            return false.Equals(Prop("Nullable")) && !(alter && d == null) ? s + " NOT NULL" : s;
        }

        string Fail() { throw new NotSupportedException("Column type " + Type); }

        internal void Reseed(object seed)
        {
            if (Table == null || Table.Cat == null) return;
            Table.Cat.Run("DELETE FROM sqlite_sequence WHERE name = ? COLLATE NOCASE", Table.Name);
            Table.Cat.Run("INSERT INTO sqlite_sequence (name, seq) VALUES (?, ?)", Table.Name, Convert.ToInt64(seed) - 1);
        }
    }

    public class Properties
    {
        readonly Column col;
        readonly Dictionary<string, Property> items = new Dictionary<string, Property>(StringComparer.OrdinalIgnoreCase);
        internal Properties(Column c) { col = c; }
        internal object Find(string n) { Property p; return items.TryGetValue(n, out p) ? p.Value : null; }

        public Property this[object Item]
        {
            get
            {
                Property p;
                if (!items.TryGetValue((string)Item, out p)) items[(string)Item] = p = new Property(col, (string)Item);
                return p;
            }
        }
    }

    public class Property
    {
        readonly Column col; readonly string name; object val;
        internal Property(Column c, string n) { col = c; name = n; }
        public object Value
        {
            get { return val; }
            set { val = value; if (name.Equals("Seed", StringComparison.OrdinalIgnoreCase)) col.Reseed(value); }
        }
    }

    public class Key
    {
        public string Name { get; set; }
        public KeyTypeEnum Type { get; set; } = KeyTypeEnum.adKeyPrimary;
        internal string RelatedTable, RelatedColumn;
        public Columns Columns { get; private set; } = new Columns(null);
    }

    public class Keys : IEnumerable
    {
        readonly Table owner;
        internal readonly List<Key> Items = new List<Key>();
        internal Keys(Table t) { owner = t; }
        public IEnumerator GetEnumerator() { return Items.GetEnumerator(); }

        public void Append(object Item, KeyTypeEnum Type = KeyTypeEnum.adKeyPrimary, object Column = null, string RelatedTable = "", string RelatedColumn = "")
        {
            var k = Item as Key;
            if (k == null) { k = new Key { Name = (string)Item, Type = Type, RelatedTable = RelatedTable, RelatedColumn = RelatedColumn }; k.Columns.Append(Column); }
            if (owner.Cat != null)
            {
                if (k.Type == KeyTypeEnum.adKeyForeign) throw new NotSupportedException("Foreign keys can only be appended with a new table.");
                owner.CreateIndex(k.Name, true, k.Columns);
            }
            Items.Add(k);
        }
    }

    public class Index
    {
        public string Name { get; set; }
        public bool Unique { get; set; }
        public bool PrimaryKey { get; set; }
        public Columns Columns { get; private set; } = new Columns(null);
    }

    public class Indexes
    {
        readonly Table owner;
        internal readonly List<Index> Items = new List<Index>();
        internal Indexes(Table t) { owner = t; }

        public void Append(object Item)
        {
            var i = (Index)Item;
            if (owner.Cat != null) owner.CreateIndex(i.Name, i.Unique || i.PrimaryKey, i.Columns);
            Items.Add(i);
        }

        public void Delete(object Item)
        {
            if (owner.Cat != null) owner.Cat.Run("DROP INDEX [" + Item + "]");
            Items.RemoveAll(i => i.Name == (string)Item);
        }
    }
}
