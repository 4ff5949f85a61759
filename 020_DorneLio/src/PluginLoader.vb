Imports System.IO
Imports System.Reflection

''' <summary>
''' LoadPlugins loads, with LoadFile, each folder entry whose name ends with the given extension and
''' passes it to AddPluginInfo, which records the path, full name, simple name and assembly version
''' of every public, non-abstract type implementing the searched interface name, matched
''' case-insensitively. A file that fails to load or whose types cannot be read is skipped silently,
''' so one bad file never stops the scan. With no matches the caller gets Nothing, not an empty
''' array. CreatePluginInstance reloads the recorded path with LoadFrom and creates the type by full
''' name through its public parameterless constructor, returning Nothing on any failure.
''' </summary>
Friend Class PluginLoader

    Public Structure PluginInfo
        Dim AssemblyPath As String
        Dim TypeFullName As String
        Dim TypeName As String
        Dim AssemblyVersion As String
    End Structure

    Public Shared Function LoadPlugins(PluginsPath As String, PluginsExtension As String) As PluginInfo()
        Dim PluginInfoList As New ArrayList
        Dim FilterExtension As String = PluginsExtension

        ' Read plugins directory
        Dim PluginFiles() As String = Directory.GetFileSystemEntries(PluginsPath, "*" + FilterExtension + "")
        Dim counter As Integer
        Dim num As Integer = PluginFiles.Length - 1
        For counter = 0 To num
            ' Load file
            Try
                Dim PluginAssembly As Assembly
                PluginAssembly = Assembly.LoadFile(PluginFiles(counter))

                AddPluginInfo(PluginAssembly, "garraVan.IPlugin", PluginInfoList)
            Catch ex As Exception
            End Try
        Next

        Dim result As PluginInfo() = New PluginInfo(PluginInfoList.Count - 1) {}
        If PluginInfoList.Count = 0 Then
            Return Nothing
        End If
        PluginInfoList.CopyTo(result)

        Return result
    End Function

    Private Shared Sub AddPluginInfo(PluginAssembly As Assembly, SearchInterface As String, PluginInfoList As ArrayList)
        ' Get types
        Dim assemblyTypes As Type() = PluginAssembly.GetTypes

        Dim PluginType As Type

        For Each PluginType In assemblyTypes

            If PluginType.IsPublic Then

                If Not PluginType.GetInterface(SearchInterface, True) Is Nothing Then
                    If (PluginType.Attributes And TypeAttributes.Abstract) <> TypeAttributes.Abstract Then

                        Dim Info As New PluginInfo
                        Info.AssemblyPath = PluginAssembly.Location
                        Info.TypeFullName = PluginType.FullName
                        Info.TypeName = PluginType.Name
                        Info.AssemblyVersion = PluginType.Assembly.GetName.Version.ToString()

                        PluginInfoList.Add(Info)
                    End If
                End If
            End If
        Next

    End Sub

    Public Shared Function CreatePluginInstance(Info As PluginInfo) As Object
        Try
            Return [Assembly].LoadFrom(Info.AssemblyPath).CreateInstance(Info.TypeFullName)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function


End Class
