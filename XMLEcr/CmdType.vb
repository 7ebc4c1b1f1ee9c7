''' <summary>
''' Defines five command kinds with explicit integer codes 0 through 4, so each code stays fixed
''' even if members are reordered.
''' </summary>
Public Enum CmdType
    Plu = 0
    Payment = 1
    DiscountMarkup = 2
    Funct = 3
    Report = 4
End Enum
