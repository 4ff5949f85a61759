''' <summary>
''' Program users and their rights. Users are kept in users.xml beside the program; user 1 is the
''' administrator and holds every right. While user management is off (setting UserManagement/Enabled)
''' every right is granted.
''' </summary>
Public Class Users

    Public Class ACL
        Public Sender As String
        Public Option_name As String

        Public Sub New(name As String, description As String)
            Sender = name
            Option_name = description
        End Sub
    End Class

    Public Class UserData
        Public uID As Integer = 0
        Public uName As String = ""
        Public pWord As String = ""
        Public ACLS As New List(Of ACL)

        Public Overrides Function ToString() As String
            Return uName
        End Function

        Public Function Login(username As String, password As String) As Boolean
            For Each row As DataRow In UsersTable.Rows
                If row("name").ToString = username AndAlso row("password").ToString = password Then Return LoadUserByID(CInt(row("ID")))
            Next
            Return False
        End Function

        Public Function Logout() As Boolean
            uID = 0
            uName = ""
            pWord = ""
            ACLS.Clear()
            Return True
        End Function

        Public Function LoadUserByID(id As Integer) As Boolean
            For Each row As DataRow In UsersTable.Rows
                If CInt(row("ID")) = id Then
                    uID = id
                    uName = row("name").ToString
                    pWord = row("password").ToString
                    RefreshACL()
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub RefreshACL()
            ACLS.Clear()
            For Each row As DataRow In Store.Tables("acl").Rows
                If CInt(row("userID")) = uID Then ACLS.Add(New ACL(row("sender").ToString, row("option_name").ToString))
            Next
        End Sub

        ''' <summary>
        ''' Adds the user (uID 0) or replaces the one with this uID.
        ''' </summary>
        Public Function SaveUser() As Boolean
            Dim row As DataRow = Nothing
            For Each r As DataRow In UsersTable.Rows
                If CInt(r("ID")) = uID Then row = r
            Next
            If row Is Nothing Then
                uID = 1
                For Each r As DataRow In UsersTable.Rows
                    uID = Math.Max(uID, CInt(r("ID")) + 1)
                Next
                row = UsersTable.Rows.Add(uID, uName, pWord)
            End If
            row("name") = uName
            row("password") = pWord
            Return Save()
        End Function

        Public Function SaveUserACL() As Boolean
            Dim table As DataTable = Store.Tables("acl")
            For Each row As DataRow In table.Select("userID = " & uID)
                table.Rows.Remove(row)
            Next
            For Each a As ACL In ACLS
                table.Rows.Add(uID, a.Sender, a.Option_name)
            Next
            Return Save()
        End Function

        ''' <summary>
        ''' Tells whether the user holds the right; when not, and showMessage is True, says so.
        ''' </summary>
        Public Function ACLExists(sender As String, optionName As String, Optional showMessage As Boolean = False) As Boolean
            If Not CBool(Settings.Item("UserManagement", "Enabled", "False")) OrElse uID = 1 Then Return True
            For Each a As ACL In ACLS
                If a.Sender = sender AndAlso a.Option_name = optionName Then Return True
            Next
            If showMessage Then MsgBox("You have no right to do this (" & sender & ": " & optionName & ").", MsgBoxStyle.Exclamation, "Access denied")
            Return False
        End Function

        Public Sub AddACL(sender As String, optionName As String)
            AddProgramPermission(New ACL(sender, optionName))
        End Sub
    End Class

    Private Shared _store As DataSet

    Private Shared ReadOnly Property StoreFile As String
        Get
            Return IO.Path.Combine(Application.StartupPath, "users.xml")
        End Get
    End Property

    Private Shared ReadOnly Property Store As DataSet
        Get
            If _store Is Nothing Then
                _store = New DataSet("Users")
                Dim u = _store.Tables.Add("users")
                u.Columns.Add("ID", GetType(Integer))
                u.Columns.Add("name")
                u.Columns.Add("password")
                Dim a = _store.Tables.Add("acl")
                a.Columns.Add("userID", GetType(Integer))
                a.Columns.Add("sender")
                a.Columns.Add("option_name")
                If IO.File.Exists(StoreFile) Then _store.ReadXml(StoreFile) Else u.Rows.Add(1, "admin", "admin")
            End If
            Return _store
        End Get
    End Property

    Private Shared ReadOnly Property UsersTable As DataTable
        Get
            Return Store.Tables("users")
        End Get
    End Property

    Private Shared Function Save() As Boolean
        Try
            Store.WriteXml(StoreFile)
            Return True
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
            Return False
        End Try
    End Function

    Public Shared Sub AddProgramPermission(permission As ACL)
        For Each a As ACL In Vars.ProgramPermissions
            If a.Sender = permission.Sender AndAlso a.Option_name = permission.Option_name Then Return
        Next
        Vars.ProgramPermissions.Add(permission)
    End Sub

    Public Shared Sub LoadUsersList(list As ListBox)
        list.Items.Clear()
        For Each row As DataRow In UsersTable.Rows
            Dim user As New UserData
            If user.LoadUserByID(CInt(row("ID"))) Then list.Items.Add(user)
        Next
    End Sub

    Public Shared Sub DeleteUser(id As Integer)
        For Each row As DataRow In UsersTable.Select("ID = " & id)
            UsersTable.Rows.Remove(row)
        Next
        For Each row As DataRow In Store.Tables("acl").Select("userID = " & id)
            Store.Tables("acl").Rows.Remove(row)
        Next
        Save()
    End Sub

End Class
