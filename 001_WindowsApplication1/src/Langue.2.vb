Partial Module Langue
    ''' <summary>
    ''' Values of LG_Sel, in the order of CB_Langue and of the flags.
    ''' </summary>
    Public Enum Langues As Integer
        LG_FR = 0
        LG_US_Us = 1
        LG_DE = 2
        LG_ES = 3
        LG_IT = 4
    End Enum
End Module
