Public Module ExtensionMethods

    ''' <summary>
    ''' Activates the DoubleBuffered property on a DataGridView control.
    ''' </summary>
    ''' <param name="dgv">DataGridView</param>
    ''' <param name="setting">Boolean</param>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub DoubleBuffered(ByVal dgv As DataGridView, ByVal setting As Boolean)
        Dim dgvType As Type = dgv.[GetType]()
        ' DoubleBuffered is a protected member of Control, so it can only be reached through
        ' reflection with NonPublic. GetType keeps this working for derived grids.
        Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, setting, Nothing)
    End Sub

End Module
