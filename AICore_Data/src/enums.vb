''' <summary>
''' Choose between reading all rows or a WHERE filter, and between ExecSQL modes.
''' </summary>
Public Enum queryType

    AllRecords
    WhereClause

End Enum

Public Enum sqlType

    NonQuery
    ExecuteReader

End Enum
