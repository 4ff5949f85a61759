' Finds plugin classes in the assemblies of a folder and creates instances of them by reflection.
' FindPlugins loads each file that matches a fixed search pattern and hands it to Check. Check
' records a PluginInfo for each public, non-abstract type that implements the named interface. The
' records come back as an array. CreatePluginInstance later reloads the recorded assembly path and
' builds the recorded type from its full name.
Imports System.Reflection
Imports System.IO

Friend Class PluginScanner
    ''' <summary>
    ''' Holds only strings, so a scan result can be stored and turned into an instance later without
    ''' keeping the Type or Assembly.
    ''' </summary>
    Public Structure PluginInfo
        Public AssemblyPath As String
        Public TypeName As String
        Public Name As String
        Public Version As String
    End Structure

    ''' <summary>
    ''' Returns Nothing rather than an empty array when nothing matches. The interface name is
    ''' compared ignoring case.
    ''' </summary>
    Public Shared Function FindPlugins(folder As String, interfaceName As String) As PluginInfo()
        Dim found As ArrayList = CreateList()
        ' Load The Library
        For Each DLLCatalog As String In ListFiles(folder, [Module].dm(Of String)(3732202002UI))
            ' A file that fails to load, or whose types cannot be read, is skipped silently, so
            ' one bad file does not stop the scan.
            Try
                Dim library As Assembly = LoadAssemblyFile(DLLCatalog)
                Check(library, interfaceName, found)
            Catch ex As Exception
            End Try
        Next
        ' With no matches the upper bound is -1, which VB turns into an empty array. That array is
        ' then dropped in favour of Nothing.
        Dim plugins As PluginInfo() = New PluginInfo(GetCount(found) - 1) {}
        CopyListTo(found, plugins)
        If (GetCount(found) <> 0) Then
            Return plugins
        End If
        Return Nothing
    End Function

    Private Shared Sub Check(library As Assembly, interfaceName As String, found As ArrayList)
        For Each candidate As Type In GetAssemblyTypes(library)
            Dim info As PluginInfo
            ' Only public types are considered. The Abstract test that follows rules out
            ' interfaces, which carry that flag, and abstract classes, since neither can be
            ' instantiated.
            If IsPublicType(candidate) Then
                ' Avoid interface
                If Not ((GetTypeAttributes(candidate) And TypeAttributes.Abstract) = TypeAttributes.Abstract) Then
                    ' Check Interface
                    If GetInterfaceType(candidate, interfaceName, True) IsNot Nothing Then
                        info = New PluginInfo()
                        ' The path comes from the scanned assembly, and the version comes from the
                        ' type's own assembly name. TypeName is the namespace-qualified name used
                        ' for creation, and Name is the short name.
                        info.AssemblyPath = GetAssemblyLocation(library)
                        info.TypeName = GetTypeFullName(candidate)
                        info.Name = GetMemberName(candidate)
                        info.Version = VersionToString(GetAssemblyVersion(GetAssemblyName(GetTypeAssembly(candidate))))
                        AddItem(found, info)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the assembly with LoadFrom from the stored path. Any exception, whether a missing
    ''' file or a throwing constructor, gives Nothing. Assembly.CreateInstance also returns Nothing
    ''' when the type name is not found.
    ''' </summary>
    Public Shared Function CreatePluginInstance(plugin As PluginInfo) As Object
        Try
            Dim instance As Object = CreateInstanceOf(LoadAssemblyFrom(plugin.AssemblyPath), plugin.TypeName)
            Return instance
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Friend Shared Function CreateList() As ArrayList
        Return New ArrayList()
    End Function

    Friend Shared Function ListFiles(folder As String, pattern As String) As String()
        ' GetFileSystemEntries can also return directories whose names fit the pattern. Loading
        ' one of those throws, and FindPlugins skips it.
        Return Directory.GetFileSystemEntries(folder, pattern)
    End Function

    Friend Shared Function LoadAssemblyFile(path As String) As Assembly
        Return Assembly.LoadFile(path)
    End Function

    Friend Shared Function GetCount(list As ArrayList) As Integer
        Return list.Count
    End Function

    Friend Shared Sub CopyListTo(list As ArrayList, target As Array)
        list.CopyTo(target)
    End Sub

    Friend Shared Function GetAssemblyTypes(library As Assembly) As Type()
        ' If any type cannot be loaded, GetTypes throws ReflectionTypeLoadException, and the whole
        ' assembly is then skipped by the caller.
        Return library.GetTypes()
    End Function

    Friend Shared Function IsPublicType(candidate As Type) As Boolean
        Return candidate.IsPublic
    End Function

    Friend Shared Function GetTypeAttributes(candidate As Type) As TypeAttributes
        Return candidate.Attributes
    End Function

    Friend Shared Function GetInterfaceType(candidate As Type, interfaceName As String, ignoreCase As Boolean) As Type
        Return candidate.GetInterface(interfaceName, ignoreCase)
    End Function

    Friend Shared Function GetAssemblyLocation(library As Assembly) As String
        Return library.Location
    End Function

    Friend Shared Function GetTypeFullName(candidate As Type) As String
        Return candidate.FullName
    End Function

    Friend Shared Function GetMemberName(member As MemberInfo) As String
        Return member.Name
    End Function

    Friend Shared Function GetTypeAssembly(candidate As Type) As Assembly
        Return candidate.Assembly
    End Function

    Friend Shared Function GetAssemblyName(library As Assembly) As AssemblyName
        Return library.GetName()
    End Function

    Friend Shared Function GetAssemblyVersion(name As AssemblyName) As Version
        Return name.Version
    End Function

    Friend Shared Function VersionToString(value As Version) As String
        Return value.ToString()
    End Function

    Friend Shared Function AddItem(list As ArrayList, item As Object) As Integer
        Return list.Add(item)
    End Function

    Friend Shared Function LoadAssemblyFrom(path As String) As Assembly
        Return Assembly.LoadFrom(path)
    End Function

    Friend Shared Function CreateInstanceOf(library As Assembly, typeName As String) As Object
        Return library.CreateInstance(typeName)
    End Function
End Class
