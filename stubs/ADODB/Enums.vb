' Stand-in for ADODB (ADO 2.x COM library): the enumerations and values the program names.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
    End Enum

    Public Enum CursorLocationEnum
        adUseClient = 3
        adUseClientBatch = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum ExecuteOptionEnum
        adExecuteNoRecords = 128
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum SchemaEnum
        adSchemaColumns = 4
        adSchemaTables = 20
    End Enum

    ' The program names adSmallInt, adInteger, adDouble, adUnsignedTinyInt, adVarChar and
    ' adVarWChar; Field.Type also reports adBoolean, adChar, adNumeric and adDBTimeStamp.
    Public Enum DataTypeEnum
        adSmallInt = 2
        adInteger = 3
        adDouble = 5
        adBoolean = 11
        adUnsignedTinyInt = 17
        adChar = 129
        adNumeric = 131
        adDBTimeStamp = 135
        adVarChar = 200
        adVarWChar = 202
    End Enum

End Namespace
