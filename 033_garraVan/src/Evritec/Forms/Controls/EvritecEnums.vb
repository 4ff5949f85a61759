Namespace Evritec.Forms.Controls

Public Class EvritecEnums

    ''' <summary> 
    ''' Specifies how text is rendered. 
    ''' </summary> 
    Enum TextRendering
        ''' <summary>
        ''' Values are set explicitly so stored or mapped numbers stay stable if members are
        ''' reordered.
        ''' </summary>
        SystemDefault = 0
        Antialias = 1
        ClearType = 2
    End Enum

End Class
End Namespace
