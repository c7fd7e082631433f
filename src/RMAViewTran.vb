''' <summary>
''' Lets a user list RMA return and issue vouchers for a date range, optionally filtered by item,
''' party account, reference text, project and voucher type, either one row per stock line or one
''' summed row per voucher, and print the grid as an HTML report. Load restores the last date range
''' from parameter files, reads the access flags and binds the project list. cmdShowReport_Click
''' builds the SQL into mQuery, loads dtTable, binds it to the grid, fills the quantity and amount
''' totals and enables printing. Printing reads the grid and the total text boxes rather than the
''' database, so it reflects whatever the last show produced. Double-clicking a row opens that
''' voucher's source document.
''' </summary>
Public Class RMAViewTran
    ''' <summary>
    ''' Guards one-time setup in Load: the first Load sets it to 1, so the date files, access flags
    ''' and project list load once, while the voucher-type list is rebuilt on every Load.
    ''' </summary>
    Private ActiInit As Integer = 0
    Dim misErrors As VariantType
    Dim mQuery, mErrMessage As String
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean
    ''' <summary>
    ''' Result of the last show query; the grid binds to its DefaultView and the totals are computed
    ''' from it.
    ''' </summary>
    Dim dtTable As DataTable

    ''' <summary>
    ''' Turns Enter into Tab for text boxes, combo boxes and date pickers so Enter moves focus
    ''' forward; returning True marks the key handled so the control never sees the Enter itself.
    ''' The key is read from the message WParam, the bare virtual key, so Enter with a modifier held
    ''' takes the same path.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case CType(msg.WParam.ToInt32, Keys)
            Case Keys.Enter
                ' GetType.Name is the runtime type's own name, so a control derived from one of
                ' these types under another name falls to the default branch.
                Dim s As String = Me.ActiveControl.GetType.Name.Trim.ToUpper
                If s = "TextBox".ToUpper Then : SendKeys.Send("{tab}") : Return True
                ElseIf s = "ComboBox".ToUpper Then : SendKeys.Send("{tab}") : Return True
                ElseIf s = "DateTimePicker".ToUpper Then : SendKeys.Send("{tab}") : Return True
                Else : Return MyBase.ProcessCmdKey(msg, keyData)
                End If

            Case Else : Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    ''' <summary>
    ''' Recentres the form in its screen's working area after every resize. Example: working area
    ''' top 0 and height 1040 with a form 600 high gives Top = 0 + CInt(520 - 300) = 220.
    ''' </summary>
    Private Sub RMAViewTran_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim r As Rectangle = Screen.FromControl(Me).WorkingArea
        Me.Top = r.Top + CInt((r.Height / 2) - (Me.Height / 2))
        Me.Left = r.Left + CInt((r.Width / 2) - (Me.Width / 2))
    End Sub

    Private Sub RMAViewTran_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ActiInit <= 0 Then
            ActiInit = 1
            Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") "
            ' Each of the first four characters of sAccess is a flag and only "1" grants it;
            ' "0001" allows printing alone, and a shorter string makes Mid return "" so the
            ' missing flags are False.
            AlowAdd = (Mid(sAccess, 1, 1) = "1")
            AlowEdt = (Mid(sAccess, 2, 1) = "1")
            AlowDel = (Mid(sAccess, 3, 1) = "1")
            AlowPrnt = (Mid(sAccess, 4, 1) = "1")

            ' A missing or unreadable file is skipped, leaving mdatefm or mdateto as they were;
            ' cmdShowReport writes these files, so the last range shown comes back on the next
            ' open.
            On Error Resume Next
            If System.IO.File.Exists(sStartupPath & "\parameters\" & "datefm.txt") Then : mdatefm = System.IO.File.ReadAllText(sStartupPath & "\parameters\" & "datefm.txt") : End If
            If System.IO.File.Exists(sStartupPath & "\parameters\" & "dateto.txt") Then : mdateto = System.IO.File.ReadAllText(sStartupPath & "\parameters\" & "dateto.txt") : End If
            On Error GoTo 0

            ' The date text is formatted with sDtFormatMMM and then converted back to a Date on
            ' assignment to Value.
            datefm.Value = Format(mdatefm, sDtFormatMMM)
            dateto.Value = Format(mdateto, sDtFormatMMM)

            bindprojects()
        End If
        ' Rebuilt on every Load, which also clears any check marks; the bracketed code at the
        ' start of each item is what cmdShowReport searches for.
        vochtypelist.Enabled = True : vochtypelist.Items.Clear()
        vochtypelist.Items.Add("[RMARET] - Return for Warranty")
        vochtypelist.Items.Add("[RMAISS] - Issue Back to Customer")
        vochtypelist.Visible = True : vochtypeAll.Visible = True : vochtypeNone.Visible = True

    End Sub

    ''' <summary>
    ''' Shows project descriptions but keeps projcode as the value; the selection and text are
    ''' cleared so no project filter applies until the user picks one, since the filter is tested
    ''' through Text.
    ''' </summary>
    Private Sub bindprojects()
        projdesc.DisplayMember = "projdesc"
        projdesc.ValueMember = "projcode"
        projdesc.DataSource = GetProjects().DefaultView
        projdesc.SelectedIndex = -1
        projdesc.Text = ""
    End Sub

    Private Sub h_itemcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_itemcdfm.Click
        ' HelpShow opens a lookup of item codes and its return value replaces the box text; F2 in
        ' the box below does the same.
        itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode")
        itemcdfm.Focus()
    End Sub

    Private Sub itemcdfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode")
            itemcdfm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Called when the voucher-type selection changes, so Print stays off until cmdShowReport runs
    ''' again and re-enables it.
    ''' </summary>
    Private Sub RefreshButtons()
        cmdPrnt.Enabled = False
    End Sub

    Private Sub vochtypeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vochtypeAll.Click
        RefreshButtons()
        ' ClearSelected removes only the highlight; the check states are then set item by item.
        vochtypelist.ClearSelected()
        For index As Integer = 0 To (vochtypelist.Items.Count - 1) Step 1
            vochtypelist.SetItemCheckState(index, CheckState.Checked)
        Next
    End Sub
    Private Sub vochtypeNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vochtypeNone.Click
        RefreshButtons()
        vochtypelist.ClearSelected()
        For index As Integer = 0 To (vochtypelist.Items.Count - 1) Step 1
            vochtypelist.SetItemCheckState(index, CheckState.Unchecked)
        Next
    End Sub


    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowReport.Click
        mdatefm = Format(datefm.Value, sDtFormatMMM)
        mdateto = Format(dateto.Value, sDtFormatMMM)
        On Error Resume Next
        ' Write errors are skipped so the report still runs; the saved dates use sDtQuery format.
        System.IO.File.WriteAllText(sStartupPath & "\parameters\" & "datefm.txt", Format(mdatefm, sDtQuery))
        System.IO.File.WriteAllText(sStartupPath & "\parameters\" & "dateto.txt", Format(mdateto, sDtQuery))
        On Error GoTo 0

        ' Joins the uppercased text of the checked items with commas, e.g. "[RMARET] - RETURN FOR
        ' WARRANTY,[RMAISS] - ISSUE BACK TO CUSTOMER"; only the bracketed codes are searched
        ' later.
        Dim mVocTypeLis As String = ""
        Dim item As Object
        For Each item In vochtypelist.CheckedItems
            If Len(Trim(mVocTypeLis)) <> 0 Then mVocTypeLis &= ","
            mVocTypeLis &= UCase(item.ToString)
        Next

        misErrors = Nothing
        If misErrors > 0 Then Exit Sub
        If RadioButton1.Checked = True Then
            ' Quantity and amount are multiplied by drcrsign and -1: a line stored with qty 5 and
            ' drcrsign -1 shows as 5, and with drcrsign 1 as -5.
            mQuery = "select a.VochDate,a.VochType,a.VochNo,a.InvcType,a.corrcode as PrtyCode,c.acctdesc as PrtyName,a.RefNo,"
            mQuery &= "b.TranNo,b.LocaCode,e.LocaDesc,"
            mQuery &= "b.ItemCode,d.ItemDesc,d.PkngUnit,b.qty*b.drcrsign*-1 as Qty,b.NetAmnt*b.drcrsign*-1 as NetAmnt "
            ' Only the ictran join is inner, so vouchers without stock lines drop out, while a
            ' missing account, item or location leaves its name column null.
            mQuery &= "from ((((glmast a "
            mQuery &= "inner join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery &= "left join glaccts c on c.acctcode=a.corrcode) "
            mQuery &= "left join icitems d on d.itemcode=b.itemcode) "
            mQuery &= "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "
            ' A voucher counts as live when iscancel is null or not above zero.
            mQuery &= "where (a.iscancel is null or a.iscancel<=0) and a.brancode=" & sBranCode & " "
            ' Style 112 turns the date into yyyymmdd text, so the comparison is on text and the
            ' bounds from sdtqueryiso must be in the same eight-digit form; dropping the time
            ' makes both ends inclusive for any time of day.
            mQuery &= "and convert(varchar(8),a.vochdate,112) between '" & Format(mdatefm, sdtqueryiso) & "' and '" & Format(mdateto, sdtqueryiso) & "' "
            ' Quotes in user text are doubled so it stays inside the SQL literal; item and account
            ' match exactly, while the reference matches anywhere through LIKE '%...%'.
            If Len(Trim(itemcdfm.Text)) <> 0 Then mQuery &= "and b.itemcode='" & Replace(itemcdfm.Text, "'", "''") & "'  "
            If Len(Trim(corrcode.Text)) <> 0 Then mQuery &= "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            If Len(Trim(refno.Text)) <> 0 Then mQuery &= "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "
            ' The filter is switched on by the combo text but takes its value from SelectedValue;
            ' Val gives 0 for nothing or non-numeric input, and isnull maps vouchers without a
            ' project to 0.
            If Len(Trim(projdesc.Text)) > 0 Then mQuery &= "and isnull(a.projcode,0)=" & Val(projdesc.SelectedValue) & " "
            ' With nothing checked both RMA types are taken. Otherwise each checked code adds an
            ' "or" term and "a.vochtype is null" closes the trailing "or"; RMARET alone gives "and
            ' (a.vochtype='RMARET' or a.vochtype is null)".
            If Not (Len(Trim(mVocTypeLis)) > 0) Then
                mQuery &= "and a.vochtype in('RMARET','RMAISS') "
            Else
                mQuery &= "and ("
                If mVocTypeLis.Contains("[RMARET]") Then mQuery &= "a.vochtype='RMARET' or "
                If mVocTypeLis.Contains("[RMAISS]") Then mQuery &= "a.vochtype='RMAISS' or "
                mQuery &= "a.vochtype is null) "
            End If
            mQuery &= "order by a.vochdate,a.vochtype,a.vochno,a.corrcode,b.tranno "
        Else
            mQuery = "select a.VochDate,a.VochType,a.VochNo,a.InvcType,a.corrcode as PrtyCode,c.acctdesc as PrtyName,a.RefNo,"
            ' This uses the same sign rule as the detail query. Grouping on the voucher header
            ' columns gives one line per voucher with its summed quantity and net amount.
            mQuery &= "sum(b.qty*b.drcrsign)*-1 as Qty,sum(b.netamnt*b.drcrsign)*-1 as NetAmnt "
            mQuery &= "from ((((glmast a "
            mQuery &= "inner join ictran b on b.brancode=a.brancode and b.vochtype=a.vochtype and b.vochno=a.vochno) "
            mQuery &= "left join glaccts c on c.acctcode=a.corrcode) "
            mQuery &= "left join icitems d on d.itemcode=b.itemcode) "
            mQuery &= "left join icloca e on e.brancode=a.brancode and e.locacode=b.locacode) "
            mQuery &= "where (a.iscancel is null or a.iscancel<=0) and a.brancode=" & sBranCode & " "
            mQuery &= "and convert(varchar(8),a.vochdate,112) between '" & Format(mdatefm, sdtqueryiso) & "' and '" & Format(mdateto, sdtqueryiso) & "' "
            If Len(Trim(itemcdfm.Text)) <> 0 Then mQuery &= "and b.itemcode='" & Replace(itemcdfm.Text, "'", "''") & "'  "
            If Len(Trim(corrcode.Text)) <> 0 Then mQuery &= "and a.corrcode='" & Replace(Trim(corrcode.Text), "'", "''") & "' "
            If Len(Trim(refno.Text)) <> 0 Then mQuery &= "and a.refno like '%" & Replace(Trim(refno.Text), "'", "''") & "%' "
            If Len(Trim(projdesc.Text)) > 0 Then mQuery &= "and isnull(a.projcode,0)=" & Val(projdesc.SelectedValue) & " "
            If Not (Len(Trim(mVocTypeLis)) > 0) Then
                mQuery &= "and a.vochtype in('RMARET','RMAISS') "
            Else
                mQuery &= "and ("
                If mVocTypeLis.Contains("[RMARET]") Then mQuery &= "a.vochtype='RMARET' or "
                If mVocTypeLis.Contains("[RMAISS]") Then mQuery &= "a.vochtype='RMAISS' or "
                mQuery &= "a.vochtype is null) "
            End If
            ' Groups on every non-summed column in the select, including the account description;
            ' no line columns are selected, so summary rows carry no item or location.
            mQuery &= "group by a.vochtype,a.vochno,a.vochdate,a.invctype,a.refno,a.corrcode,c.acctdesc "
            mQuery &= "order by a.vochdate,a.vochtype,a.vochno,a.corrcode "

        End If

        ' Runs the query on the company connection given by dsnCompType and dsnCompStr.
        dtTable = getdataseq(dsnCompType, dsnCompStr, mQuery)

        On Error Resume Next
        ' Once the grid has been bound by an earlier run, clearing its rows throws, and Resume
        ' Next lets the rebinding below go ahead.
        DataGridView1.Rows.Clear() : DataGridView1.Columns.Clear()
        On Error GoTo 0

        DataGridView1.DataSource = dtTable.DefaultView : DataGridView1.ReadOnly = True
        On Error Resume Next
        ' DataTable.Compute sums the qty and netamnt columns; errors from the sums or their
        ' conversion to text are skipped so the grid still shows.
        tqty.Text = dtTable.Compute("sum(qty)", "") : tamount.Text = dtTable.Compute("sum(netamnt)", "")
        On Error GoTo 0
        ' Print stays enabled only while the grid has rows and the user's access allows printing.
        If DataGridView1.RowCount > 0 And AlowPrnt Then
            cmdPrnt.Enabled = True
        Else
            cmdPrnt.Enabled = False
        End If
    End Sub

    Private Sub RMAViewTran_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Header double-clicks (row -1) are ignored. vochtype and vochno are read by column name,
    ''' which both query modes return, and passed with the branch to ShowSourceDoc.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count <= 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        On Error Resume Next
        Dim VochType As String, VochNo As String
        With DataGridView1
            VochType = .Rows(e.RowIndex).Cells("vochtype").Value
            VochNo = .Rows(e.RowIndex).Cells("vochno").Value
        End With
        ShowSourceDoc(sBranCode, VochType, VochNo)
    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    Private Sub h_corrcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_corrcode.Click
        ' Same lookup pattern as the item code, over account codes; F2 in the box below does the
        ' same.
        corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode")
        corrcode.Focus()
    End Sub

    Private Sub corrcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles corrcode.KeyDown
        If e.KeyCode = Keys.F2 Then
            corrcode.Text = HelpShow("acctcode", Me.Name, corrcode.Text, "acctcode")
            corrcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Needs rows in the grid; builds the HTML from the grid and shows it in a modal ShowHTMLRpt
    ''' browser.
    ''' </summary>
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        misErrors = Nothing
        If misErrors > 0 Then Exit Sub
        If DataGridView1.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria") : Exit Sub
        End If
        Me.Cursor = Cursors.Default
        Dim sData As String = ""
        sData = ConvertToHtmlFile()
        Me.Cursor = Cursors.Default

        Dim f1 As New ShowHTMLRpt
        With f1
            .WebBrowser1.DocumentText = sData
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Builds a self-contained HTML page: a company and period heading, a header row and one row
    ''' per grid row for each grid column whose name passes the include test, then a footer with the
    ''' totals. Cells are laid out by column name: names containing DATE are centred as dd-MM-yyyy,
    ''' names in sNumarCols are right-aligned numbers, and the rest are plain text; null or blank
    ''' values become &amp;nbsp.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim myStringBuilder As New System.Text.StringBuilder

        myStringBuilder.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")

        myStringBuilder.Append("<head>")
        myStringBuilder.Append("<title>")
        myStringBuilder.Append("</title>")
        myStringBuilder.Append("<style>")
        myStringBuilder.Append("p.ex1 {")
        myStringBuilder.Append("padding-bottom: 25px;")
        myStringBuilder.Append("}")
        myStringBuilder.Append("</style>")
        myStringBuilder.Append("</head>")

        myStringBuilder.Append("<body>")
        myStringBuilder.Append("<br />")
        myStringBuilder.Append("<center><h1>" & sCompName & "</center></h1>")
        myStringBuilder.Append("<center><h3>Sales Transactions</center></h3>")
        myStringBuilder.Append("<center><h3>For the Period : " & Format(datefm.Value, sDtFormatMMM) & " - " & Format(dateto.Value, sDtFormatMMM) & "</center></h3>")
        myStringBuilder.Append("<br />")
        mQuery = "select a.VochDate,a.VochType,a.VochNo,a.InvcType,a.corrcode as PrtyCode,c.acctdesc as PrtyName,a.RefNo,"
        mQuery &= "b.TranNo,b.LocaCode,e.LocaDesc,"
        mQuery &= "b.ItemCode,d.ItemDesc,d.PkngUnit,b.qty*b.drcrsign*-1 as Qty,b.Rate,b.amount*b.drcrsign*-1 as Amount,"
        mQuery &= "b.DiscPct,b.discamnt*b.drcrsign*-1 as DiscAmnt,"
        mQuery &= "b.StaxPct,b.staxamnt*b.drcrsign*-1 as StaxAmnt,"
        mQuery &= "b.NetAmnt*b.drcrsign*-1 as NetAmnt "
        Dim sIncludeCols As String = ""
        ' Column names are tested with Contains against this comma list, a substring test, so a
        ' grid column is kept when its uppercase name occurs anywhere in the list.
        sIncludeCols = UCase("ROWID,VOCHDATE,VOCHTYPE,VOCHNO,INVCTYPE,PRTYCODE,PRTYNAME,REFNO,TRANNO,LOCACODE,LOCADESC,ITEMCODE,ITEMDESCC,PKNGUNIT,QTY,RATE,AMOUNT,DISCPCT,DISCAMNT,STAXPCT,STAXAMNT,NETAMNT")
        Dim sNumarCols As String = ""
        sNumarCols = UCase("ROWID,QTY,RATE,AMOUNT,DISCPCT,DISCAMNT,STAXPCT,STAXAMNT,NETAMNT")

        myStringBuilder.Append("<p class='ex1'>")
        myStringBuilder.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        myStringBuilder.Append("style='border: solid 1px blue; font-size: x-small;'>")
        myStringBuilder.Append("<tr align='center' valign='top'>")
        ' Header cells use HeaderText in grid column order, and the data loop below applies the
        ' same include test in the same order, so each cell falls under its header.
        For i As Integer = 0 To Me.DataGridView1.Columns.Count - 1
            If sIncludeCols.Contains(DataGridView1.Columns(i).Name.ToUpper) Then
                myStringBuilder.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                myStringBuilder.Append(Me.DataGridView1.Columns(i).HeaderText)
                myStringBuilder.Append("</td>")
            End If
        Next
        myStringBuilder.Append("</tr>")
        For r As Integer = 0 To Me.DataGridView1.Rows.Count - 1
            myStringBuilder.Append("<tr align='left' valign='top'>")
            For c As Integer = 0 To Me.DataGridView1.Columns.Count - 1
                If sIncludeCols.Contains(DataGridView1.Columns(c).Name.ToUpper) Then
                    ' The date test comes before the numeric test, so VOCHDATE is always formatted
                    ' as a date.
                    If DataGridView1.Columns(c).Name.ToUpper.Contains("DATE") Then
                        myStringBuilder.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(r).Cells(c).Value) Then : myStringBuilder.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(r).Cells(c).Value)) <= 0 Then : myStringBuilder.Append("&nbsp")
                        Else : myStringBuilder.Append((Format((DataGridView1.Rows(r).Cells(c).Value), "dd-MM-yyyy")))
                        End If
                        myStringBuilder.Append("</td>")
                    ElseIf sNumarCols.Contains(DataGridView1.Columns(c).Name.ToUpper) Then
                        myStringBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(r).Cells(c).Value) Then : myStringBuilder.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(r).Cells(c).Value)) <= 0 Then : myStringBuilder.Append("&nbsp")
                        Else
                            ' ROWID is padded to two digits, 7 giving "07"; other numbers use
                            ' "#,#00.00", so 1234.5 gives "1,234.50" and 0.5 gives "00.50".
                            If DataGridView1.Columns(c).Name.ToUpper = "ROWID" Then
                                myStringBuilder.Append((Format(Val(DataGridView1.Rows(r).Cells(c).Value), "#00")))
                            Else
                                myStringBuilder.Append((Format(Val(DataGridView1.Rows(r).Cells(c).Value), "#,#00.00")))
                            End If
                        End If
                        myStringBuilder.Append("</td>")
                    Else
                        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(r).Cells(c).Value) Then : myStringBuilder.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(r).Cells(c).Value)) <= 0 Then : myStringBuilder.Append("&nbsp")
                        Else : myStringBuilder.Append((DataGridView1.Rows(r).Cells(c).Value))
                        End If
                        myStringBuilder.Append("</td>")
                    End If

                End If
            Next
            myStringBuilder.Append("</tr>")
        Next
        ' The footer is a fixed nine-cell row whatever number of columns was printed; totals come
        ' from Val of the text boxes, so "1500" prints as "1,500.00".
        myStringBuilder.Append("<tr align='center' valign='top'>")
        myStringBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("Total Quantity : ")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append((Format(Val(tqty.Text), "#,##0.00")))
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        myStringBuilder.Append("Total Amount : ")
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        myStringBuilder.Append((Format(Val(tamount.Text), "#,##0.00")))
        myStringBuilder.Append("</td>")
        myStringBuilder.Append("</tr>")
        myStringBuilder.Append("</table>")
        myStringBuilder.Append("</p>")
        myStringBuilder.Append("</body>")
        myStringBuilder.Append("</html>")

        ConvertToHtmlFile = myStringBuilder.ToString
    End Function

End Class
