// Stand-in for Microsoft ActiveX Data Objects (ADODB): Command with positional "?" parameters,
// run on its ActiveConnection through MySqlConnector.
using System;
using System.Collections;
using System.Collections.Generic;

namespace ADODB
{
    public class Command
    {
        public Connection ActiveConnection { get; set; }

        public string CommandText { get; set; } = "";

        public CommandTypeEnum CommandType { get; set; } = CommandTypeEnum.adCmdUnspecified;

        public Parameters Parameters { get; } = new Parameters();

        public Parameter CreateParameter(string Name = "", DataTypeEnum Type = DataTypeEnum.adEmpty,
            ParameterDirectionEnum Direction = ParameterDirectionEnum.adParamInput, int Size = 0, object Value = null)
        {
            return new Parameter { Name = Name, Type = Type, Direction = Direction, Size = Size, Value = Value };
        }

        public Recordset Execute()
        {
            object affected = null;
            return Execute(ref affected);
        }

        public Recordset Execute(ref object RecordsAffected)
        {
            if (ActiveConnection == null)
                throw new InvalidOperationException("The connection cannot be used to perform this operation.");
            using (var cmd = ActiveConnection.CreateCommand(CommandText))
            {
                foreach (Parameter p in Parameters)
                    cmd.Parameters.Add(new MySqlConnector.MySqlParameter { Value = p.ValueForType() });
                // Sent apart from the text (prepared), so a backslash in a value stays as it is
                // under the session's NO_BACKSLASH_ESCAPES.
                if (cmd.Parameters.Count > 0)
                    cmd.Prepare();
                return Connection.Run(cmd, ref RecordsAffected);
            }
        }
    }

    public class Parameters : IEnumerable
    {
        private readonly List<Parameter> m_items = new List<Parameter>();

        public void Append(object Object) => m_items.Add((Parameter)Object);

        public int Count => m_items.Count;

        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    public class Parameter
    {
        public string Name { get; set; }
        public DataTypeEnum Type { get; set; }
        public ParameterDirectionEnum Direction { get; set; }
        public int Size { get; set; }
        public object Value { get; set; }

        // The value converted to the declared type, failing as ADO does when it does not convert.
        internal object ValueForType()
        {
            if (Value == null || Value is DBNull)
                return DBNull.Value;
            switch (Type)
            {
                case DataTypeEnum.adInteger: return Convert.ToInt32(Value);
                case DataTypeEnum.adVarWChar:
                case DataTypeEnum.adVarChar: return Convert.ToString(Value);
                default: return Value;
            }
        }
    }
}
