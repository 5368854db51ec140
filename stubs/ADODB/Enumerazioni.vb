' Sostituto di ADODB (COM): le enumerazioni usate dal programma, con i valori di ADO.
Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum CommandTypeEnum
        adCmdUnspecified = -1
        adCmdText = 1
        adCmdTable = 2
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adInteger = 3
        adDouble = 5
        adBoolean = 11
        adVarWChar = 202
    End Enum

    ''' <summary>
    ''' Only adParamInput is defined; ADO also has unknown, output, input-output and return-value
    ''' directions.
    ''' </summary>
    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum AffectEnum
        adAffectCurrent = 1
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
