' Stands in for the ADODB enumerations the program names (CursorTypeEnum, LockTypeEnum,
' DataTypeEnum, ParameterDirectionEnum, ObjectStateEnum, EditModeEnum), with ADO's own numbers.
Namespace ADODB
    Public Enum CursorTypeEnum
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum DataTypeEnum
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBSTR = 8
        adBoolean = 11
        adDBTimeStamp = 135
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum EditModeEnum
        adEditNone = 0
        adEditInProgress = 1
        adEditAdd = 2
    End Enum
End Namespace
