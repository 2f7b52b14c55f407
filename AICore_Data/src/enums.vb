Public Enum queryType

    AllRecords
    WhereClause
    All = AllRecords
    ID = WhereClause
    SystemConfig = AllRecords
    Filtered = WhereClause
    qRecordCriteria = WhereClause

End Enum

Public Enum sqlType

    NonQuery
    ExecuteReader
    DataSet = ExecuteReader
    Query = ExecuteReader

End Enum
