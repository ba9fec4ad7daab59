' Declares two enumerations, each starting at 1, so a value of 0 matches no named member.
Option Strict On

Namespace IOLib
Public Enum IOLibFileError
    ''' <summary>
    ''' The members after this one continue consecutively, so IOLibFileErrLocked equals 4.
    ''' </summary>
    IOLibFileErrException = 1
    IOLibFileErrInternalError
    IOLibFileErrInvalidArguments
    IOLibFileErrLocked
End Enum
Public Enum IOLibFileAccess
    IOLibFaReadOnly = 1
    IOLibFaReadWrite
    IOLibFaCreate
End Enum
End Namespace
