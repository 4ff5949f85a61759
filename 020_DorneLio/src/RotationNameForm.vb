' Lets the user pick or type a rotation name and saves the calling RotationEditor's rows under it
' in the database. On load it fills the combo box with every RotationName from the Rotations
' table, then applies captions from the language file. On OK, if that name already exists and the
' user confirms, its RotationData rows are deleted and rewritten from the editor's list. Otherwise
' a new Rotations row is inserted and read back by name to get its RotationID, the rows are
' written, and the editor is given the new ID. Each saved row's RotationOrder is its index in the
' editor's list.
Imports garraVan

Partial Public Class RotationNameForm

    ''' <summary>
    ''' One database helper shared by the load and save handlers; FormClosing sets it to Nothing, so
    ''' nothing may use it after the form closes.
    ''' </summary>
    Private DBC As New MysqlClass
    ''' <summary>
    ''' The editor that opened this form, set only by the constructor; its Rotations list supplies
    ''' the rows to save.
    ''' </summary>
    Private LF As RotationEditor = Nothing
    ''' <summary>
    ''' Language file name passed as the first argument to every Lang.GetString lookup.
    ''' </summary>
    Private ReadOnly L As String = "frmLanguage.ini"

    Friend Sub New(calling As RotationEditor)
        LF = calling
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub RotationNameForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim DS As New DataSet
        Dim RowCount As Integer = 0
        ' MysqlQuery fills DS and returns the row count, so Tables(0) is only read when at least
        ' one row came back.
        RowCount = DBC.MysqlQuery("SELECT * FROM Rotations", DS)
        If RowCount > 0 Then
            ' Last index is the count minus one; for example, 3 rows are read as indices 0, 1 and
            ' 2.
            Dim x As Integer = RowCount - 1
            Dim i As Integer
            For i = 0 To x
                cbRotationName.Items.Add(DS.Tables(0).Rows(i)("RotationName").ToString)
            Next
        End If
        DS.Dispose()
        ' Captions are applied after the list is filled.
        LoadLanguage()
    End Sub

    Private Sub LoadLanguage()

        ' GetNextControl with True walks controls in tab order, including those nested in
        ' containers, and returns Nothing after the last one.
        Dim ctl As Control = Me.GetNextControl(Me, True)

        Try
            Do While Not ctl Is Nothing
                If TypeOf ctl Is Button Or TypeOf ctl Is Label _
                Or TypeOf ctl Is GroupBox Or TypeOf ctl Is RadioButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    ' Only a non-empty lookup replaces the designer text, so a missing key keeps
                    ' the default caption.
                    If Lang.GetString(L, ctl.Name, "").Length > 0 Then
                        ctl.Text = Lang.GetString(L, ctl.Name, "")
                    End If
                End If
                ctl = Me.GetNextControl(ctl, True)
            Loop
            ' These two are set even when the lookup is empty, which would blank the button; butOk
            ' reads its caption from the key "butSaveHistory".
            butCancel.Text = Lang.GetString(L, "butCancel", "")
            butOk.Text = Lang.GetString(L, "butSaveHistory", "")
        Catch ex As Exception
            ' An exception ends the walk, so later controls keep their designer text.
            Utils.LogMe(ex.Message, True)
        Finally
            ctl = Nothing
        End Try
        ' The title is set outside the Try, so it still runs if the walk failed.
        Me.Text = Lang.GetString(L, "WindowName", "")

    End Sub

    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        ' An empty name shows the warning in the Else branch and saves nothing.
        If cbRotationName.Text.Length > 0 Then
            Dim DS As New DataSet

            ' A row count above zero means the name exists and takes the replace path; the name
            ' goes through Utils.QueryFix before it is put into the SQL text.
            If DBC.MysqlQuery("SELECT * FROM Rotations WHERE RotationName = '" & Utils.QueryFix(cbRotationName.Text) & "'", DS) > 0 Then
                Dim dr As MsgBoxResult = MsgBox(Lang.GetString(L, "YouHaveSavedThis", ""), MsgBoxStyle.YesNo, Lang.GetString(L, "AppelHistoryID", ""))

                ' Answering No leaves the database untouched and the form open.
                If dr = MsgBoxResult.Yes Then
                    'Delete our old entries if they confirm to replace them
                    Dim SQL As String = "DELETE FROM RotationData WHERE RotationID = '" & DS.Tables(0).Rows(0)("RotationID").ToString & "'"
                    ' The delete runs before LF and its list are checked, so with no editor or an
                    ' empty list the old rows are removed, nothing is written back and the form
                    ' stays open.
                    DBC.SQLInsert(SQL)

                    If LF IsNot Nothing Then
                        Dim SL As List(Of RotationEditor.RotationRow) = LF.Rotations
                        If SL.Count > 0 Then
                            Try
                                ' a is the last index, so the loop covers x = 0 through a.
                                Dim a As Integer = SL.Count - 1
                                Dim x As Integer = 0
                                Do Until x > a
                                    SQL = "INSERT INTO RotationData SET "
                                    SQL &= "RotationID = '" & DS.Tables(0).Rows(0)("RotationID").ToString & "', "
                                    SQL &= "CategoryID = '" & SL(x).CategoryID & "', "
                                    SQL &= "SubcategoryID = '" & SL(x).SubcategoryID & "', "
                                    SQL &= "GenreID = '" & SL(x).GenreID & "', "
                                    SQL &= "Mood = '" & Utils.QueryFix(SL(x).Mood) & "', "
                                    SQL &= "Gender = '" & Utils.QueryFix(SL(x).Gender) & "', "
                                    SQL &= "Language = '" & Utils.QueryFix(SL(x).Language) & "', "
                                    SQL &= "StartType = '" & SL(x).StartType & "', "
                                    SQL &= "EndType = '" & SL(x).EndType & "', "
                                    SQL &= "SelectionType = '" & SL(x).SelectionType & "', "
                                    SQL &= "Sweeper = '" & SL(x).Sweeper & "', "
                                    SQL &= "RepeatRules = '" & SL(x).RepeatRules & "', "
                                    ' RotationOrder is the list index, so the saved order matches
                                    ' the editor's; for example, the third row gets 2.
                                    SQL &= "RotationOrder = '" & x & "', "
                                    SQL &= "RotationData = '" & Utils.QueryFix(SL(x).RotationData) & "', "
                                    SQL &= "TrackSeparation = '" & SL(x).TrackSeparation & "', "
                                    SQL &= "ArtistSeparation = '" & SL(x).ArtistSeparation & "', "
                                    SQL &= "TitleSeparation = '" & SL(x).TitleSeparation & "', "
                                    SQL &= "AlbumSeparation = '" & SL(x).AlbumSeparation & "'"
                                    DBC.SQLInsert(SQL)
                                    x += 1
                                Loop
                            Catch ex As Exception
                                ' A failed insert stops the remaining rows, but the success
                                ' message below still appears and the form closes.
                                MsgBox(ex.Message)
                            End Try

                            MsgBox(Lang.GetString(L, "RotationSaved", ""), MsgBoxStyle.Information, Lang.GetString(L, "Saved", ""))
                            Close()
                        End If
                    End If
                End If
            Else
                'If we're here, we need to build our insert statement from scratch.
                Dim SL As List(Of RotationEditor.RotationRow) = LF.Rotations
                ' With an empty list no Rotations row is created and the form stays open.
                If SL.Count > 0 Then
                    Dim SQL As String = "INSERT INTO Rotations SET RotationName = '" & Utils.QueryFix(cbRotationName.Text) & "'"
                    ' A return above zero from SQLInsert counts as success; the name is then
                    ' queried again to learn the RotationID.
                    If DBC.SQLInsert(SQL) > 0 Then
                        DS.Dispose()
                        ' A fresh DataSet holds the re-query, replacing the empty result from the
                        ' first lookup.
                        DS = New DataSet
                        If DBC.MysqlQuery("SELECT * FROM Rotations WHERE RotationName = '" & Utils.QueryFix(cbRotationName.Text) & "'", DS) > 0 Then
                            Try
                                Dim a As Integer = SL.Count - 1
                                Dim x As Integer = 0
                                Do Until x > a
                                    SQL = "INSERT INTO RotationData SET "
                                    ' CInt turns the stored ID into an integer; a value it cannot
                                    ' convert throws and is caught below.
                                    SQL &= "RotationID = '" & CInt(DS.Tables(0).Rows(0)("RotationID").ToString) & "', "
                                    SQL &= "CategoryID = '" & SL(x).CategoryID & "', "
                                    SQL &= "SubcategoryID = '" & SL(x).SubcategoryID & "', "
                                    SQL &= "GenreID = '" & SL(x).GenreID & "', "
                                    SQL &= "Mood = '" & Utils.QueryFix(SL(x).Mood) & "', "
                                    SQL &= "Gender = '" & Utils.QueryFix(SL(x).Gender) & "', "
                                    SQL &= "Language = '" & Utils.QueryFix(SL(x).Language) & "', "
                                    SQL &= "StartType = '" & SL(x).StartType & "', "
                                    SQL &= "EndType = '" & SL(x).EndType & "', "
                                    SQL &= "SelectionType = '" & SL(x).SelectionType & "', "
                                    SQL &= "Sweeper = '" & SL(x).Sweeper & "', "
                                    SQL &= "RepeatRules = '" & SL(x).RepeatRules & "', "
                                    SQL &= "RotationOrder = '" & x & "', "
                                    SQL &= "RotationData = '" & Utils.QueryFix(SL(x).RotationData) & "', "
                                    SQL &= "TrackSeparation = '" & SL(x).TrackSeparation & "', "
                                    SQL &= "ArtistSeparation = '" & SL(x).ArtistSeparation & "', "
                                    SQL &= "TitleSeparation = '" & SL(x).TitleSeparation & "', "
                                    SQL &= "AlbumSeparation = '" & SL(x).AlbumSeparation & "'"
                                    DBC.SQLInsert(SQL)
                                    x += 1
                                Loop
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                            ' This runs outside the Try, after every insert, and gives the editor
                            ' the ID the new rotation received.
                            LF.ReindexRotations(CInt(DS.Tables(0).Rows(0)("RotationID").ToString))
                            MsgBox(Lang.GetString(L, "RotationSaved", ""), MsgBoxStyle.Information, Lang.GetString(L, "Saved", ""))
                            Close()
                        End If
                    End If
                End If
            End If

            ' This disposes whichever DataSet DS holds at this point: the replacement one if the
            ' new-name path created it.
            DS.Dispose()
        Else
            MsgBox(Lang.GetString(L, "youmustentername", ""), MsgBoxStyle.Exclamation, Lang.GetString(L, "noRotationame", ""))
        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Close()
    End Sub

    Private Sub RotationNameForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This drops the helper reference when the form closes.
        DBC = Nothing
    End Sub

End Class
