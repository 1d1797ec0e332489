// Stand-in for DAO (the Jet engine's COM library): the types and members DAOServices.vb calls, doing the work on
// the SQLite files that keep the .mdb names, through System.Data.Odbc and Debian's SQLite3 ODBC driver.
// Linked tables are the rows of the table MSysLinks (Name, ForeignName, Connect = ";DATABASE=<path>") of the file
// that holds them; stubs/jet-odbc attaches those paths when it connects. Views stand for saved queries (QueryDefs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.Odbc;
using System.IO;

namespace DAO
{
	public class DBEngine
	{
		/// <summary>
		/// Opens an existing database file; Options, ReadOnly and the password in Connect are ignored.
		/// </summary>
		public Database OpenDatabase(string Name, object Options = null, object ReadOnly = null, object Connect = null)
		{
			return new Database(Name);
		}
	}

	public class DBEngineClass : DBEngine
	{
	}

	public class Database
	{
		private OdbcConnection m_Connection;
		private TableDefs m_TableDefs;
		private QueryDefs m_QueryDefs;

		internal Database(string name)
		{
			string path = Jet.FilePath(name);
			if(!File.Exists(path)) throw new FileNotFoundException("Could not find file '" + name + "'.", name);
			m_Connection = new OdbcConnection("Driver=SQLite3;Database=" + path + ";NoCreat=1");
			m_Connection.Open();
			m_TableDefs = new TableDefs(this);
			m_QueryDefs = new QueryDefs(this);
		}

		public TableDefs TableDefs
		{
			get{return m_TableDefs;}
		}

		public QueryDefs QueryDefs
		{
			get{return m_QueryDefs;}
		}

		public void Close()
		{
			m_Connection.Close();
		}

		/// <summary>
		/// A new table, made in the file by TableDefs.Append with the fields appended to it before.
		/// </summary>
		public TableDef CreateTableDef(object Name)
		{
			TableDef t = new TableDef(this, Name.ToString(), Name.ToString(), "");
			t.NewFields = new List<Field>();
			return t;
		}

		internal void Execute(string sql, params object[] values)
		{
			using(OdbcCommand cmd = new OdbcCommand(sql, m_Connection))
			{
				foreach(object v in values) cmd.Parameters.AddWithValue("?", v);
				cmd.ExecuteNonQuery();
			}
		}

		internal List<object[]> Rows(string sql, params object[] values)
		{
			List<object[]> rows = new List<object[]>();
			using(OdbcCommand cmd = new OdbcCommand(sql, m_Connection))
			{
				foreach(object v in values) cmd.Parameters.AddWithValue("?", v);
				using(OdbcDataReader r = cmd.ExecuteReader())
				{
					while(r.Read())
					{
						object[] row = new object[r.FieldCount];
						r.GetValues(row);
						rows.Add(row);
					}
				}
			}
			return rows;
		}
	}

	public class TableDefs : IEnumerable
	{
		private Database db;

		internal TableDefs(Database db_)
		{
			db = db_;
		}

		/// <summary>
		/// The table or link of that name; throws when there is none.
		/// </summary>
		public TableDef this[object Item]
		{
			get
			{
				foreach(TableDef t in List())
					if(string.Equals(t.Name, Item.ToString(), StringComparison.OrdinalIgnoreCase)) return t;
				throw new IndexOutOfRangeException("Item not found in this collection.");
			}
		}

		public void Refresh()
		{
		}

		/// <summary>
		/// Drops the table, or removes the link.
		/// </summary>
		public void Delete(string Name)
		{
			TableDef t = this[Name];
			if(t.Connect != "")
				db.Execute("DELETE FROM MSysLinks WHERE Name = ?", t.Name);
			else
				db.Execute("DROP TABLE " + Jet.Quote(t.Name));
		}

		public void Append(object Object)
		{
			TableDef t = (TableDef)Object;
			List<string> columns = t.NewFields.ConvertAll(f => Jet.Quote(f.Name) + " " + Jet.SqlType(f.Type, f.Size));
			db.Execute("CREATE TABLE " + Jet.Quote(t.Name) + " (" + string.Join(", ", columns) + ")");
			t.NewFields = null;
		}

		public IEnumerator GetEnumerator()
		{
			return List().GetEnumerator();
		}

		private List<TableDef> List()
		{
			List<TableDef> list = new List<TableDef>();
			bool links = false;
			foreach(object[] r in db.Rows("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite!_%' ESCAPE '!'"))
			{
				list.Add(new TableDef(db, (string)r[0], (string)r[0], ""));
				links |= (string)r[0] == "MSysLinks";
			}
			if(links)
				foreach(object[] r in db.Rows("SELECT Name, ForeignName, Connect FROM MSysLinks"))
					list.Add(new TableDef(db, (string)r[0], (string)r[1], (string)r[2]));
			return list;
		}
	}

	public class TableDef
	{
		internal Database db;
		internal List<Field> NewFields;
		private string m_Name, m_ForeignName, m_Connect;
		private Fields m_Fields;

		internal TableDef(Database db_, string name, string foreignName, string connect)
		{
			db = db_;
			m_Name = name;
			m_ForeignName = foreignName;
			m_Connect = connect;
			m_Fields = new Fields(this);
		}

		public string Name
		{
			get{return m_Name;}
		}

		/// <summary>
		/// "" for a local table; ";DATABASE=<path>" for a link. A new value is stored by RefreshLink.
		/// </summary>
		public string Connect
		{
			get{return m_Connect;}
			set{m_Connect = ";DATABASE=" + Jet.FilePath(Jet.LinkPath(value));}
		}

		/// <summary>
		/// Checks that the linked file holds the table and stores the link.
		/// </summary>
		public void RefreshLink()
		{
			Database target = new Database(Jet.LinkPath(m_Connect));
			try
			{
				TableDef t = target.TableDefs[m_ForeignName];
			}
			finally
			{
				target.Close();
			}
			db.Execute("UPDATE MSysLinks SET Connect = ? WHERE Name = ?", m_Connect, m_Name);
		}

		public Fields Fields
		{
			get{return m_Fields;}
		}

		/// <summary>
		/// A new field (Type is a DAO DataTypeEnum code) to be added by Fields.Append.
		/// </summary>
		public Field CreateField(object Name, object Type, object Size)
		{
			return new Field(Convert.ToString(Name), Convert.ToInt16(Type), Convert.ToInt32(Size));
		}
	}

	public class Fields : IEnumerable
	{
		private TableDef table;

		internal Fields(TableDef table_)
		{
			table = table_;
		}

		/// <summary>
		/// The field of that name; throws when there is none.
		/// </summary>
		public Field this[object Item]
		{
			get
			{
				foreach(Field f in List())
					if(string.Equals(f.Name, Item.ToString(), StringComparison.OrdinalIgnoreCase)) return f;
				throw new IndexOutOfRangeException("Item not found in this collection.");
			}
		}

		/// <summary>
		/// Adds the column to the table, or to the new table's list until it is appended.
		/// </summary>
		public void Append(object Object)
		{
			Field f = (Field)Object;
			if(table.NewFields != null)
			{
				table.NewFields.Add(f);
				return;
			}
			table.db.Execute("ALTER TABLE " + Jet.Quote(table.Name) + " ADD COLUMN " + Jet.Quote(f.Name) + " " + Jet.SqlType(f.Type, f.Size));
		}

		public IEnumerator GetEnumerator()
		{
			return List().GetEnumerator();
		}

		private List<Field> List()
		{
			List<Field> list = new List<Field>();
			foreach(object[] r in table.db.Rows("SELECT name, type FROM pragma_table_info(?)", table.Name))
			{
				int size;
				short type = Jet.DaoType(r[1] as string ?? "", out size);
				list.Add(new Field((string)r[0], type, size));
			}
			return list;
		}
	}

	public class Field
	{
		private string m_Name;
		private short m_Type;
		private int m_Size;

		internal Field(string name, short type, int size)
		{
			m_Name = name;
			m_Type = type;
			m_Size = size;
		}

		public string Name
		{
			get{return m_Name;}
		}

		/// <summary>
		/// DAO DataTypeEnum code: 1 Boolean, 2 Byte, 3 Integer, 4 Long, 5 Currency, 6 Single, 7 Double, 8 Date,
		/// 10 Text, 11 LongBinary, 12 Memo, 16 BigInt.
		/// </summary>
		public short Type
		{
			get{return m_Type;}
		}

		public int Size
		{
			get{return m_Size;}
		}
	}

	public class QueryDefs
	{
		private Database db;

		internal QueryDefs(Database db_)
		{
			db = db_;
		}

		/// <summary>
		/// The view of that name; throws when there is none.
		/// </summary>
		public QueryDef this[object Item]
		{
			get
			{
				List<object[]> r = db.Rows("SELECT name FROM sqlite_master WHERE type = 'view' AND name = ? COLLATE NOCASE", Item.ToString());
				if(r.Count == 0) throw new IndexOutOfRangeException("Item not found in this collection.");
				return new QueryDef((string)r[0][0]);
			}
		}

		public void Delete(string Name)
		{
			db.Execute("DROP VIEW " + Jet.Quote(this[Name].Name));
		}
	}

	public class QueryDef
	{
		private string m_Name;

		internal QueryDef(string name)
		{
			m_Name = name;
		}

		public string Name
		{
			get{return m_Name;}
		}
	}

	internal static class Jet
	{
		/// <summary>
		/// A Jet file path (backslashes allowed) as a full path of this system.
		/// </summary>
		internal static string FilePath(string path)
		{
			return Path.GetFullPath(path.Replace('\\', Path.DirectorySeparatorChar));
		}

		/// <summary>
		/// The path in a Jet connect string such as ";DATABASE=path;PWD=x".
		/// </summary>
		internal static string LinkPath(string connect)
		{
			int i = connect.IndexOf("DATABASE=", StringComparison.OrdinalIgnoreCase);
			if(i < 0) throw new ArgumentException("No DATABASE in the connect string '" + connect + "'.");
			string path = connect.Substring(i + 9);
			return path.Split(';')[0];
		}

		internal static string Quote(string name)
		{
			return "\"" + name.Replace("\"", "\"\"") + "\"";
		}

		/// <summary>
		/// The DAO type code and size of an SQLite declared type (as the DDL of the .sql files writes them).
		/// </summary>
		internal static short DaoType(string declared, out int size)
		{
			string t = declared.ToUpperInvariant();
			int p = t.IndexOf('(');
			size = 0;
			if(p >= 0)
			{
				int.TryParse(t.Substring(p + 1).TrimEnd(')', ' '), out size);
				t = t.Substring(0, p).Trim();
			}
			switch(t)
			{
				case "BOOLEAN": case "BIT": size = 1; return 1;
				case "TINYINT": case "BYTE": size = 1; return 2;
				case "SMALLINT": size = 2; return 3;
				case "INTEGER": case "INT": case "LONG": size = 4; return 4;
				case "CURRENCY": size = 8; return 5;
				case "REAL": case "SINGLE": size = 4; return 6;
				case "DOUBLE": case "FLOAT": case "NUMERIC": size = 8; return 7;
				case "DATETIME": case "DATE": size = 8; return 8;
				case "VARCHAR": case "CHAR": if(size == 0) size = 255; return 10;
				case "BLOB": size = 0; return 11;
				case "BIGINT": size = 8; return 16;
				default: size = 0; return 12;
			}
		}

		/// <summary>
		/// The SQLite type for a DAO type code (the inverse of DaoType).
		/// </summary>
		internal static string SqlType(short type, int size)
		{
			switch(type)
			{
				case 1: return "BOOLEAN";
				case 2: return "TINYINT";
				case 3: return "SMALLINT";
				case 4: return "INTEGER";
				case 5: return "CURRENCY";
				case 6: return "REAL";
				case 7: return "DOUBLE";
				case 8: return "DATETIME";
				case 10: return "VARCHAR(" + (size > 0 ? size : 255) + ")";
				case 11: return "BLOB";
				case 16: return "BIGINT";
				default: return "TEXT";
			}
		}
	}
}
