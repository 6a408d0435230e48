''' <summary>
''' A two-value result enum, Passed or Failed, nested in a module.
''' </summary>
Public Module modEnums
    Public Enum Validation
        Passed
        Failed
    End Enum
End Module
