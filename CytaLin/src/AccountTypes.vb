''' <summary>
''' Stored in the one-character AcctType column, so every value stays within 0 to 9.
''' </summary>
Public Enum AccountTypes
    CHECKING = 0
    CREDIT_CARD = 1
    SAVINGS = 2
End Enum
