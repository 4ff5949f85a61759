Imports System.IO
Imports System.Reflection

''' <summary>
''' Finds the plug-ins of the main window: every public, non-abstract class in a DLL of the given
''' folder that implements the named interface. Returns Nothing when none is found.
''' </summary>
Public Class PluginServices

    Public Structure AvailablePlugin
        Public AssemblyPath As String
        Public ClassName As String
    End Structure

    Public Shared Function FindPlugins(ByVal strPath As String, ByVal strInterface As String) As AvailablePlugin()
        Dim Plugins As New ArrayList
        If Not Directory.Exists(strPath) Then Return Nothing
        For Each strDLL As String In Directory.GetFiles(strPath, "*.dll")
            ' A file that is no assembly or whose types can't be read is skipped.
            Try
                Dim objDLL As [Assembly] = [Assembly].LoadFrom(strDLL)
                For Each objType As Type In objDLL.GetTypes
                    If objType.IsPublic AndAlso Not objType.IsAbstract AndAlso objType.GetInterface(strInterface, True) IsNot Nothing Then
                        Dim Plugin As New AvailablePlugin
                        Plugin.AssemblyPath = strDLL
                        Plugin.ClassName = objType.FullName
                        Plugins.Add(Plugin)
                    End If
                Next
            Catch ex As Exception
            End Try
        Next
        If Plugins.Count = 0 Then Return Nothing
        Dim Results(Plugins.Count - 1) As AvailablePlugin
        Plugins.CopyTo(Results)
        Return Results
    End Function

    Public Shared Function CreateInstance(ByVal Plugin As AvailablePlugin) As Object
        Return [Assembly].LoadFrom(Plugin.AssemblyPath).CreateInstance(Plugin.ClassName)
    End Function

End Class
