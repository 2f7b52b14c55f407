Imports System.IO
Imports AICore_Data
Imports AICore_General.aiGlobals

''' <summary>
''' Points the program's database at a fresh file built from the SQL scripts, as Design Mode's
''' Reset builds it.
''' </summary>
Public Module TestDatabase
    Private ReadOnly _lock As New Object

    Public Function Fresh() As aiDBFunctions
        SyncLock _lock
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            sDBPath = Path.Combine(Path.GetTempPath(), "aitest" & Guid.NewGuid().ToString("N"))
            sLogPath = Path.Combine(sDBPath, "Logs")
            Directory.CreateDirectory(sDBPath)
            dbName = "test.data"
            Dim db As New aiDBFunctions(sConnString)
            If Not db.RegenerateDatabase() Then Throw New InvalidOperationException("The database was not built.")
            Return db
        End SyncLock
    End Function
End Module
