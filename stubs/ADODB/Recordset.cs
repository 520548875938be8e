// Stand-in for Microsoft ActiveX Data Objects (ADODB): a forward-only Recordset holding the rows a
// statement returned (read in full, so the connection is free for the next statement), its Fields
// and Field. NULL comes back as DBNull.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;

namespace ADODB
{
    public class Recordset
    {
        private readonly List<object[]> m_rows = new List<object[]>();
        private int m_pos;
        private bool m_open;

        public Recordset() { }

        internal Recordset(DbDataReader reader)
        {
            Fields = new Fields(this, reader);
            if (reader.FieldCount == 0)
                return;
            while (reader.Read())
            {
                var row = new object[reader.FieldCount];
                reader.GetValues(row);
                m_rows.Add(row);
            }
            m_open = true;
        }

        public Fields Fields { get; private set; }
        public int State => m_open ? 1 : 0;

        public Field this[object Index] => Fields[Index];

        public bool EOF
        {
            get
            {
                CheckOpen();
                return m_pos >= m_rows.Count;
            }
        }

        public void MoveNext()
        {
            if (EOF)
                throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.");
            m_pos++;
        }

        public void Close()
        {
            CheckOpen();
            m_open = false;
        }

        internal object CurrentValue(int ordinal)
        {
            if (EOF)
                throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.");
            return m_rows[m_pos][ordinal];
        }

        private void CheckOpen()
        {
            if (!m_open)
                throw new InvalidOperationException(Connection.ClosedMessage);
        }
    }

    public class Fields : IEnumerable
    {
        private readonly List<Field> m_fields = new List<Field>();

        internal Fields(Recordset owner, DbDataReader reader)
        {
            for (int i = 0; i < reader.FieldCount; i++)
                m_fields.Add(new Field(owner, i, reader.GetName(i), TypeOf(reader.GetFieldType(i))));
        }

        public int Count => m_fields.Count;

        public Field this[object Index]
        {
            get
            {
                if (Index is string name)
                {
                    foreach (var f in m_fields)
                        if (string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                            return f;
                }
                else
                {
                    int i = Convert.ToInt32(Index);
                    if (i >= 0 && i < m_fields.Count)
                        return m_fields[i];
                }
                throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " + Index);
            }
        }

        public IEnumerator GetEnumerator() => m_fields.GetEnumerator();

        private static DataTypeEnum TypeOf(Type t)
        {
            switch (Type.GetTypeCode(t))
            {
                case TypeCode.Int32: return DataTypeEnum.adInteger;
                case TypeCode.Int16: return DataTypeEnum.adSmallInt;
                case TypeCode.Int64: return DataTypeEnum.adBigInt;
                case TypeCode.SByte: return DataTypeEnum.adTinyInt;
                case TypeCode.Byte: return DataTypeEnum.adUnsignedTinyInt;
                case TypeCode.Single: return DataTypeEnum.adSingle;
                case TypeCode.Double: return DataTypeEnum.adDouble;
                case TypeCode.Decimal: return DataTypeEnum.adNumeric;
                case TypeCode.Boolean: return DataTypeEnum.adBoolean;
                case TypeCode.DateTime: return DataTypeEnum.adDate;
                case TypeCode.String: return DataTypeEnum.adVarWChar;
                default: return t == typeof(byte[]) ? DataTypeEnum.adLongVarBinary : DataTypeEnum.adVarWChar;
            }
        }
    }

    public class Field
    {
        private readonly Recordset m_owner;
        private readonly int m_ordinal;

        internal Field(Recordset owner, int ordinal, string name, DataTypeEnum type)
        {
            m_owner = owner;
            m_ordinal = ordinal;
            Name = name;
            Type = type;
        }

        public string Name { get; }

        public DataTypeEnum Type { get; }

        public object Value => m_owner.CurrentValue(m_ordinal);
    }
}
