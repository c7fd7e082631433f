''' <summary>
''' The shared services of the ERP that the screen calls: the company database, the lookups and the
''' source document view.
''' </summary>
Public Module ErpCommon
    ''' <summary>
    ''' Runs sQuery on the company database through the ADO.NET provider whose invariant name is
    ''' sType, and returns its rows. Values are bound in order to the parameters @p0, @p1, ...
    ''' </summary>
    Public Function getdataseq(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String, ByVal ParamArray values() As Object) As DataTable
        Dim factory As Common.DbProviderFactory = Common.DbProviderFactories.GetFactory(sType)
        Using conn As Common.DbConnection = factory.CreateConnection(), cmd As Common.DbCommand = factory.CreateCommand()
            conn.ConnectionString = sConnStr
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = sQuery
            For i As Integer = 0 To values.Length - 1
                Dim p As Common.DbParameter = cmd.CreateParameter()
                p.ParameterName = "@p" & i : p.Value = values(i)
                cmd.Parameters.Add(p)
            Next
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function

    Public Function GetProjects() As DataTable
        Return getdataseq(dsnCompType, dsnCompStr, "select projcode,projdesc from projmast order by projdesc")
    End Function

    ''' <summary>
    ''' Lists the items (sKind "itemcode") or the accounts ("acctcode") and returns the chosen row's
    ''' sField, or sCurrent when the lookup is closed without a choice.
    ''' </summary>
    Public Function HelpShow(ByVal sKind As String, ByVal sCallerForm As String, ByVal sCurrent As String, ByVal sField As String) As String
        Dim sQuery As String = "select acctcode,acctdesc from glaccts order by acctcode"
        If sKind = "itemcode" Then sQuery = "select itemcode,itemdesc from icitems order by itemcode"
        Using f As New HelpLookup
            f.Text = "Lookup - " & sKind
            f.DataGridView1.DataSource = getdataseq(dsnCompType, dsnCompStr, sQuery)
            If f.ShowDialog() <> DialogResult.OK OrElse f.DataGridView1.CurrentRow Is Nothing Then Return sCurrent
            Return f.DataGridView1.CurrentRow.Cells(sField).Value.ToString
        End Using
    End Function

    ''' <summary>
    ''' Opens the voucher's lines read-only.
    ''' </summary>
    Public Sub ShowSourceDoc(ByVal sBranch As String, ByVal sVochType As String, ByVal sVochNo As String)
        Dim sQuery As String = "select a.VochDate,a.VochType,a.VochNo,a.corrcode as PrtyCode,a.RefNo,b.TranNo,b.LocaCode,b.ItemCode,b.qty*b.drcrsign*-1 as Qty "
        sQuery &= "from glmast a inner join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno "
        sQuery &= "where a.brancode=@p0 and a.vochtype=@p1 and a.vochno=@p2 order by b.tranno"
        Dim f As New Form With {.Text = sVochType & " " & sVochNo, .Size = New Size(900, 400), .StartPosition = FormStartPosition.CenterScreen}
        f.Controls.Add(New DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                               .DataSource = getdataseq(dsnCompType, dsnCompStr, sQuery, sBranch, sVochType, sVochNo)})
        f.Show()
    End Sub
End Module
