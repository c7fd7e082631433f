' Does the ERP shell's part for this module, and no more: logs a demo user into a demo company,
' with the SQL Server stand-in of stubs/ as the company database, and opens RMAViewTran.
Imports System.IO
Imports System.Windows.Forms
Imports MODRMAVIEWSTATUS

Public Module Program
    ''' <summary>
    ''' Sets the session globals as the shell does at login. The company database is a new SQLite
    ''' file in sFolder, made from the module's schema.sql; sFolder is also sStartupPath.
    ''' </summary>
    Public Sub Login(ByVal sFolder As String)
        sMenudesc = "RMA View Status" : sCompName = "Demo Company" : sUserId = "demo"
        sAccess = "1111" : sBranCode = "1" : sStartupPath = sFolder
        Directory.CreateDirectory(Path.Combine(sFolder, "parameters"))
        Dim sDbFile As String = Path.Combine(sFolder, "company.db")
        File.Delete(sDbFile)
        dsnCompType = "SqlServerStandIn" : dsnCompStr = "Data Source=" & sDbFile
        getdataseq(dsnCompType, dsnCompStr, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
    End Sub

    <STAThread()>
    Public Sub Main()
        Login(Application.StartupPath)
        getdataseq(dsnCompType, dsnCompStr, File.ReadAllText(Path.Combine(Application.StartupPath, "demo.sql")))
        Application.Run(New RMAViewTran)
    End Sub
End Module
