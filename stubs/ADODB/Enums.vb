' Stand-in for ADODB (COM): the enums that the code uses.
Public Enum CursorTypeEnum
    adOpenUnspecified = -1 : adOpenForwardOnly = 0 : adOpenKeyset = 1 : adOpenDynamic = 2 : adOpenStatic = 3
End Enum
Public Enum LockTypeEnum
    adLockUnspecified = -1 : adLockReadOnly = 1 : adLockPessimistic = 2 : adLockOptimistic = 3 : adLockBatchOptimistic = 4
End Enum
Public Enum CommandTypeEnum
    adCmdUnspecified = -1 : adCmdText = 1 : adCmdTable = 2 : adCmdStoredProc = 4 : adCmdUnknown = 8 : adCmdTableDirect = 512
End Enum
Public Enum CursorLocationEnum
    adUseServer = 2 : adUseClient = 3
End Enum
Public Enum ObjectStateEnum
    adStateClosed = 0 : adStateOpen = 1
End Enum
Public Enum EditModeEnum
    adEditNone = 0 : adEditInProgress = 1 : adEditAdd = 2
End Enum
Public Enum CursorOptionEnum
    adAddNew = &H1000400 : adDelete = &H1000800 : adUpdate = &H1008000 : adIndex = &H100000 : adSeek = &H400000
End Enum
Public Enum ParameterDirectionEnum
    adParamUnknown = 0 : adParamInput = 1 : adParamOutput = 2 : adParamInputOutput = 3 : adParamReturnValue = 4
End Enum
''' <summary>
''' Holds only some of ADODB's data types; members such as adBigInt and adNumeric are not defined
''' here.
''' </summary>
Public Enum DataTypeEnum
    adEmpty = 0 : adSmallInt = 2 : adInteger = 3 : adDouble = 5 : adCurrency = 6 : adDate = 7 : adBSTR = 8 : adBoolean = 11
    adVarChar = 200 : adVarWChar = 202 : adWChar = 130
End Enum
