''' <summary>
''' The session globals that the ERP shell sets at login, and the module dates and formats that the
''' screen reads.
''' </summary>
Public Module SessionGlobals
    Public sMenudesc, sCompName, sUserId, sAccess, sStartupPath, sBranCode As String
    ' dsnCompType is the DbProviderFactories invariant name of the company database's provider
    ' (System.Data.SqlClient for SQL Server); dsnCompStr is its connection string.
    Public dsnCompType, dsnCompStr As String
    ' A DateTimePicker refuses dates before 1753, so the module dates start at today.
    Public mdatefm As Date = Today, mdateto As Date = Today
    Public sDtFormatMMM As String = "dd/MMM/yyyy"
    Public sDtQuery As String = "yyyy-MM-dd"
    Public sdtqueryiso As String = "yyyyMMdd"
End Module
