// Stand-in for Microsoft ActiveX Data Objects (ADODB): the enums the programs use, with ADO's numeric values.
namespace ADODB
{
    public enum ConnectModeEnum
    {
        adModeUnknown = 0,
        adModeRead = 1,
        adModeWrite = 2,
        adModeReadWrite = 3,
        adModeShareDenyRead = 4,
        adModeShareDenyWrite = 8,
        adModeShareExclusive = 12,
        adModeShareDenyNone = 16,
    }

    public enum CommandTypeEnum
    {
        adCmdUnspecified = -1,
        adCmdText = 1,
    }

    public enum ParameterDirectionEnum
    {
        adParamInput = 1,
    }

    public enum SchemaEnum
    {
        adSchemaColumns = 4,
        adSchemaPrimaryKeys = 28,
    }

    public enum DataTypeEnum
    {
        adEmpty = 0,
        adSmallInt = 2,
        adInteger = 3,
        adSingle = 4,
        adDouble = 5,
        adDate = 7,
        adBoolean = 11,
        adTinyInt = 16,
        adUnsignedTinyInt = 17,
        adBigInt = 20,
        adNumeric = 131,
        adVarChar = 200,
        adVarWChar = 202,
        adLongVarBinary = 205,
    }
    public enum ObjectStateEnum { adStateClosed = 0, adStateOpen = 1 }
}
