''' <summary>
''' Text file export: fills the file template with the track and writes it to TargetPath.
''' </summary>
Friend Class ClassUpdateTXT

    ''' <summary>
    ''' A Nothing track (custom or line-in title) writes Var.CustomTitle.
    ''' </summary>
    Friend Sub UpdateTXTFile(ByVal track As garraVan.SongData)
        Try
            Dim text As String = Var.CustomTitle
            If track IsNot Nothing Then text = garraVan.Variables.Update(IO.File.ReadAllText(Var.txtFileTemplate), track)
            IO.File.WriteAllText(Var.TargetPath, text, Var.txtEncoding)
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Playing Error #011: " & ex.Message, True)
        End Try
    End Sub

End Class
