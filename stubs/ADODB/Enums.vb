' Stands in for the ADO (ADODB) type library enums the project names.
Namespace ADODB
    Public Enum CursorLocationEnum
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adDate = 7
        adVarChar = 200
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum
End Namespace
