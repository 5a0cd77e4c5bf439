' Shows a dialog for picking one record from a list fetched from a SOAP web service, and exposes
' the choice through the public Selected_Closing_id and Selected_FileNbr fields. WSURL, WSUsername
' and WSPassword must be set before the form loads, because Load applies saved font and size
' settings and then calls GetClosings. GetClosings checks the login, prompting for new credentials
' if the service asks, fills MyFiles and binds table 0 to the grid. Text passed to SetSearch can
' preselect a row: a matching file number is written into txtSearch, whose TextChanged handler
' filters the view, selects the first row and calls SetClosing to copy that row's cells into the
' public fields.
Option Compare Text

Imports System.ComponentModel

Public Class SelectFile
    ''' <summary>
    ''' Minus one means no row is chosen; PerformSearch and an empty filter result reset it to this
    ''' value.
    ''' </summary>
    Public Selected_Closing_id As Integer = -1
    Public Selected_FileNbr As String
    ''' <summary>
    ''' GetClosings appends "/CS_Outlook2019.asmx" to this base address.
    ''' </summary>
    Public WSURL As String = ""
    ''' <summary>
    ''' GetClosings overwrites these credentials when the user enters new ones in the
    ''' UsernamePassword prompt, so later calls use the replacement values.
    ''' </summary>
    Public WSUsername As String = ""
    Public WSPassword As String = ""
    ''' <summary>
    ''' True while Load runs, so that setting the checkboxes from saved settings does not start a
    ''' second search before GetClosings runs.
    ''' </summary>
    Public isInitializing As Boolean = False

    ''' <summary>
    ''' Filled as a ByRef output of GetFileList201910; table 0 is the grid source and the target of
    ''' the text filter, and it stays Nothing until a fetch succeeds.
    ''' </summary>
    Private MyFiles As DataSet

    Private PassedSubject As String = ""
    Private PassBody As String = ""
    ''' <summary>
    ''' The stored text is used only by the next GetClosings call, which sets both fields to Nothing
    ''' afterwards, so it must be set before the form loads.
    ''' </summary>
    Public Sub SetSearch(SearchString As String, SearchStringBody As String)
        PassedSubject = SearchString
        PassBody = SearchStringBody
    End Sub

    ''' <summary>
    ''' Tests each character separately with IsNumeric and returns at the first match, so "AB1"
    ''' gives True at index 2; an empty string skips the loop and gives False.
    ''' </summary>
    Public Function ContainsNumbers(ByVal Str As String) As Boolean
        Dim Ctr As Char()
        Dim Ctr1 As Integer
        Ctr = Str.ToCharArray()
        For Ctr1 = 0 To Ctr.Length - 1
            Dim CtrStr As String
            CtrStr = CStr(Ctr(Ctr1))
            If (IsNumeric(CtrStr)) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        SaveWindowSize()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        SaveWindowSize()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: the flag is raised before the checkboxes change, and the list is fetched
    ''' only after the fonts, size, margins and filter options are in place.
    ''' </summary>
    Private Sub SelectFile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DG_FileList.Dock = DockStyle.Fill
        isInitializing = True
        TableLayoutPanel1.Top = 0
        TableLayoutPanel1.Left = 0
        DG_FileList.Width = 100

        Try
            ' A family name of three characters or fewer counts as unset. A failure here, such as
            ' a size of zero that the Font constructor rejects, is ignored and the default font
            ' remains.
            If My.Settings.fontfamily.ToString.Length > 3 Then
                Dim newfont As New Font(My.Settings.fontfamily.ToString(), My.Settings.fontsize, FontStyle.Regular)
                DG_FileList.RowsDefaultCellStyle.Font = newfont
                DG_FileList.AlternatingRowsDefaultCellStyle.Font = newfont

                Dim boldfont As New Font(My.Settings.fontfamily.ToString(), My.Settings.fontsize, FontStyle.Bold)
                lblSelectedFile.Font = boldfont

                Me.Font = newfont
            End If
        Catch ex As Exception

        End Try

        SetWindowSize()

        Setmargins()

        Try
            ' Builds the bold label font from the form font, which is the settings font if one was
            ' applied, or else the designer font.
            Dim boldfont As New Font(Me.Font, FontStyle.Bold)
            lblSelectedFile.Font = boldfont
        Catch ex As Exception

        End Try
        ' Saved as strings; under Option Compare Text, "true" in any case also matches.
        If My.Settings.DefaultShowClosed = "True" Then
            cbShowClosed.Checked = True
        End If
        If My.Settings.OnlyMyClosings = "True" Then
            cb_OnlyMyClosings.Checked = True
        End If
        ' Enter runs a search while the user types; TextChanged makes OK_Button the accept button
        ' once a row is selected.
        Me.AcceptButton = btnSearch

        GetClosings()

        isInitializing = False

    End Sub
    ''' <summary>
    ''' Every exception, whether from the network, the login or a missing table, is caught at the
    ''' end of this method, and the cursor is then restored.
    ''' </summary>
    Public Sub GetClosings()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim webService As CS_WebService.CS_Outlook2019 = New CS_WebService.CS_Outlook2019
            webService.Url = WSURL & "/CS_Outlook2019.asmx"
            Dim ValidUser As New Boolean
            ValidUser = False
            If Not ValidUser Then
                Dim userterminated As String = ""
                ' Returns the login result and fills userterminated by reference; the value "pwd"
                ' leads to one credential prompt and a single retry, and any other failure closes
                ' the dialog.
                ValidUser = webService.ckUserLogin(WSUsername, WSPassword, userterminated)
                If Not ValidUser Then
                    If userterminated = "pwd" Then
                        Dim myform2 As New UsernamePassword
                        myform2.SetWebsite(WSURL)
                        Dim result1 = myform2.ShowDialog()
                        If result1 = DialogResult.OK Then
                            WSUsername = myform2.rtnUsername
                            WSPassword = myform2.rtnPassword
                            ValidUser = webService.ckUserLogin(WSUsername, WSPassword, userterminated)
                            If Not ValidUser Then
                                MsgBox("User account is invalid or not authorized - update your Addin account settings", vbOKOnly, "Access Denied")
                                Me.Close()
                                ValidUser = False
                                Exit Sub
                            End If
                        Else
                            Me.Close()
                            ValidUser = False
                            Exit Sub
                        End If
                    Else
                        MsgBox("User account is invalid or not authorized - update your Addin account settings", vbOKOnly, "Access Denied")
                        Me.Close()
                        ValidUser = False
                        Exit Sub
                    End If
                Else
                    ValidUser = True
                End If
            End If

            Dim MyResults As DataSet = Nothing
            Dim totCnt As Integer = -1
            Dim strMsgRet As String = ""
            Dim SearchText As String = ""
            Dim ShowClosed As String = "N"
            Dim OnlyMyClosings As String = "N"

            ' The trimmed text and the two Y/N flags are sent to the service, so the list is
            ' already narrowed on the server before any local filtering.
            If txtSearch.Text.Length > 0 Then SearchText = Trim(txtSearch.Text)
            If cbShowClosed.Checked Then ShowClosed = "Y"
            If cb_OnlyMyClosings.Checked Then OnlyMyClosings = "Y"

            Dim Msg_Is_SuccessFul As Boolean = webService.GetFileList201910(WSUsername, WSPassword, SearchText, ShowClosed, OnlyMyClosings, totCnt, strMsgRet, MyFiles)

            ' Only the designer's columns are shown; SetClosing reads cells 0, 1 and 2 by
            ' position, so the column order fixes which values become the id, the label and the
            ' file number.
            DG_FileList.AutoGenerateColumns = False
            DG_FileList.DataSource = MyFiles.Tables(0)
            DG_FileList.ClearSelection()

            ' Both fields are set to Nothing after the first attempt, so later calls from
            ' PerformSearch skip the matching.
            If Not PassedSubject Is Nothing Or Not PassBody Is Nothing Then
                If PassedSubject.Length > 0 Or PassBody.Length > 0 Then
                    'lets look for a matching file nbr below
                    If MyFiles.Tables(0).Rows.Count > 0 Then

                        Dim generalfilenbrs As New List(Of String)

                        ' For each row the subject is checked before the body, and the first hit
                        ' ends the loop. For example, the subject "Re: AB-15 docs" matches a row
                        ' numbered "ab-15", ignoring case. A row with an empty number matches any
                        ' non-empty text.
                        For Each dr As DataRow In MyFiles.Tables(0).Rows
                            If PassedSubject.Length > 0 Then
                                If PassedSubject.ToLower.Contains(dr.Item("General_File_Nbr").ToString.ToLower) Then
                                    ' Setting the text raises TextChanged, which filters the list
                                    ' and selects the first matching row.
                                    txtSearch.Text = dr.Item("General_File_Nbr").ToString
                                    Exit For
                                End If
                            End If
                            ' Rows whose number is "sample" in any case are skipped for the body
                            ' check only.
                            If PassBody.Length > 0 Then
                                'original had issues with Parameters file that has "sample" as the FileNbr for body search (dont allow that)
                                If dr.Item("General_File_Nbr").ToString.ToLower = "sample" Then 'if GeneralFileNbr is "sample", then dont allow it to be set.
                                Else
                                    If PassBody.ToLower.Contains(dr.Item("General_File_Nbr").ToString.ToLower) Then 'check the body
                                        txtSearch.Text = dr.Item("General_File_Nbr").ToString
                                        Exit For
                                    End If
                                End If

                            End If
                        Next

                    End If

                    PassedSubject = Nothing
                    PassBody = Nothing
                End If
            End If

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            ' Filters the rows already fetched on PrimaryDisplay, with wildcards on both sides;
            ' typing AB-15 gives "PrimaryDisplay like '%AB-15%'".
            MyFiles.Tables(0).DefaultView.RowFilter = "PrimaryDisplay like '%" & EscapeLikeValue(Trim(txtSearch.Text)) & "%'"
            DG_FileList.ClearSelection()
            ' The grid is rebound to DefaultView so that the filter shows in the grid.
            DG_FileList.DataSource = MyFiles.Tables(0).DefaultView
            If DG_FileList.Rows.Count < 1 Then
            Else
                ' Selecting the first row and calling SetClosing fills the public fields, so
                ' pressing Enter or clicking OK returns that row.
                DG_FileList.Rows(0).Selected = True
                SetClosing()
                Me.AcceptButton = OK_Button
            End If
            ' An empty result clears the state in the same way as PerformSearch, so no earlier id
            ' is left behind.
            If DG_FileList.Rows.Count = 0 Then
                lblSelectedFile.Text = ""
                Selected_Closing_id = -1
                Selected_FileNbr = ""
                OK_Button.Enabled = False
                Me.Text = "Select File"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prepares text for a DataColumn LIKE literal: brackets make [, ], * and % literal, and a
    ''' single quote is doubled because the literal is quoted. "50%" becomes "50[%]", and "O'Neil"
    ''' becomes "O''Neil".
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Acts only when exactly one row is selected; cell 0 is converted to an Integer by assignment,
    ''' and any conversion error is caught.
    ''' </summary>
    Public Sub SetClosing()

        Try
            If DG_FileList.SelectedRows.Count = 1 Then
                Me.Text = "LOADING PLEASE WAIT"
                Selected_Closing_id = DG_FileList.SelectedRows.Item(0).Cells(0).Value
                lblSelectedFile.Text = DG_FileList.SelectedRows.Item(0).Cells(1).Value
                Selected_FileNbr = DG_FileList.SelectedRows.Item(0).Cells(2).Value
                Me.Text = "Publishing to " & lblSelectedFile.Text
                OK_Button.Enabled = True
            Else

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads the row the user clicked and moves focus to OK, so Enter confirms it.
    ''' </summary>
    Private Sub DG_FileList_Click(sender As Object, e As EventArgs) Handles DG_FileList.Click
        SetClosing()
        OK_Button.Select()
    End Sub

    ''' <summary>
    ''' A double click selects the row and closes the dialog with OK in one step.
    ''' </summary>
    Private Sub DG_FileList_DoubleClick(sender As Object, e As EventArgs) Handles DG_FileList.DoubleClick
        SetClosing()
        OK_Button.Select()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears the earlier choice before fetching again, so a failed fetch cannot return an old id.
    ''' </summary>
    Public Sub PerformSearch()
        lblSelectedFile.Text = ""
        Selected_Closing_id = -1
        Selected_FileNbr = ""
        OK_Button.Enabled = False
        Me.Text = "Select File"
        GetClosings()
    End Sub
    ''' <summary>
    ''' Focus returns to the search box each time the dialog is activated.
    ''' </summary>
    Private Sub SelectFile_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        txtSearch.Focus()
        txtSearch.Select()
    End Sub
    Private Sub cbShowClosed_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowClosed.CheckedChanged
        If Not isInitializing Then
            PerformSearch()
        End If
    End Sub

    Private Sub cb_OnlyMyClosings_CheckedChanged(sender As Object, e As EventArgs) Handles cb_OnlyMyClosings.CheckedChanged
        If Not isInitializing Then
            PerformSearch()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If Not isInitializing Then
            PerformSearch()
        End If
    End Sub
    ''' <summary>
    ''' Saved values under 100 are ignored. A height larger than the primary screen uses the full
    ''' screen size, and a width larger than the screen keeps the current size. For example,
    ''' 1200x800 on a 1920x1080 screen is applied as saved.
    ''' </summary>
    Public Sub SetWindowSize()
        Try
            If IsNumeric(My.Settings.SelectFile_h.ToString) And IsNumeric(My.Settings.SelectFile_w) Then
                Dim dif_h As Integer = CInt(My.Settings.SelectFile_h)
                Dim dif_w As Integer = CInt(My.Settings.SelectFile_w)
                If dif_h < 100 Or dif_w < 100 Then
                    Exit Sub
                End If
                Dim SH As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
                If dif_h > SH Then
                    Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
                    Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
                Else
                    Dim SW As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
                    If dif_w > SW Then
                    Else
                        If dif_h > 0 And dif_w > 0 Then
                            Me.Height = dif_h
                            Me.Width = dif_w
                        Else

                        End If
                    End If
                End If

            Else
                ' When the settings are not numeric, the size is only kept from falling below 50
                ' by raising it to 100.
                If Me.Height < 50 Then
                    Me.Height = 100
                End If
                If Me.Width < 50 Then
                    Me.Width = 100
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every path that calls Close passes through here, so the size is saved on OK, Cancel and
    ''' double-click.
    ''' </summary>
    Private Sub SelectFile_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        SaveWindowSize()
    End Sub
    ''' <summary>
    ''' Writes only positive sizes, and My.Settings.Save persists them for the next SetWindowSize.
    ''' </summary>
    Public Sub SaveWindowSize()
        Try
            Dim OrigHeight As Integer = Me.Height()
            Dim OrigWidth As Integer = Me.Width

            If OrigHeight > 0 And OrigWidth > 0 Then
                My.Settings.SelectFile_h = OrigHeight
                My.Settings.SelectFile_w = OrigWidth
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub SelectFile_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Calls SetClosing again so the returned fields match the row selected at the moment of
    ''' confirming.
    ''' </summary>
    Private Sub OK_Button_Click_1(sender As Object, e As EventArgs) Handles OK_Button.Click
        SetClosing()
        OK_Button.Select()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The Selected_ fields are left as they are, so DialogResult is what tells a cancel from a
    ''' confirm.
    ''' </summary>
    Private Sub Cancel_Button_Click_1(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears the default margins on the controls and keeps a 3-pixel top margin on txtSearch and a
    ''' 3-pixel left margin on the search panel and grid.
    ''' </summary>
    Public Sub Setmargins()
        OK_Button.Margin = New Padding(0, 0, 0, 0)
        Cancel_Button.Margin = New Padding(0, 0, 0, 0)
        lblSelectedFile.Margin = New Padding(0, 0, 0, 0)
        btnSearch.Margin = New Padding(0, 0, 0, 0)
        txtSearch.Margin = New Padding(0, 3, 0, 0)
        cbShowClosed.Margin = New Padding(0, 0, 0, 0)
        cb_OnlyMyClosings.Margin = New Padding(0, 0, 0, 0)
        FlowLayoutSearch.Margin = New Padding(3, 0, 0, 0)
        FlowLayoutSearch.Padding = New Padding(0, 0, 0, 0)
        DG_FileList.Margin = New Padding(3, 0, 0, 0)
    End Sub
End Class
