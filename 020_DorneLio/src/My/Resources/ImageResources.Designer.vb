Namespace My.Resources
    
    '''<summary>
    '''  Clasă de resurse fortă, pentru a căuta şiruri de caractere localizate etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
    Friend Class ImageResources

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returnează instanţa Resourcemanager pentru clasă utilizată de aceasta.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DorneLio.ImageResources", GetType(ImageResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Suprascrie proprietatea CurrentUICulture a thread-ului curent utilizând
        '''  cazul Resurselor gestionate pentru toate căutările folosind această clasă.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Add", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16announce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16announce", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Backward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Backward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Calendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Calendar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Check", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Close", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16controlforward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16controlforward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16controlstop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16controlstop", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Delete2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Delete2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Down2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Down2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16DownHarddisk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16DownHarddisk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Edit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16fileclose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16fileclose", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16find_base() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16find_base", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Folder", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16FolderAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16FolderAdd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Forward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Help2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Help2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16HelpRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16HelpRed", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Import() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Import", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Import2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Import2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Information() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Information", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Music() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Music", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Play", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16PlayForward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16PlayForward", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Playlist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Playlist", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Refresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Refresh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Remove", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Remove_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Remove_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Rotations() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Rotations", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Save", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16save_alt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16save-alt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16search", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Search2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Search2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16sound() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16sound", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16time() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16time", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Timer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Timer", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16Tools2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16Tools2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _16x16utilities() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("16x16utilities", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _23_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("23_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24x24_blue_repeat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24x24_blue_repeat", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24x24Play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24x24Play", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24x24Refresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24x24Refresh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24x24Restart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24x24Restart", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _24x24Stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("24x24Stop", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _25_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("25_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _26_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("26_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _27_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("27_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _28_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("28_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _29_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("29_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _30_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("30_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _31_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("31_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _32_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("32_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _33_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("33_24x24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _33_24x24_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("33_24x24_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property apps_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("apps_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property ball_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ball_green", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property ball_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ball_red", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property ball_yellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ball_yellow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property chart_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chart_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Clipboard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Clipboard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property clock() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("clock", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property configuration() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("configuration", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property Events() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Events", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property green_bullet() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("green_bullet", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property importsong() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("importsong", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property main() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("main", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property massimport() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("massimport", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property monitor_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("monitor-on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property no_image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("no_image", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property PlaylistBuilder() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("PlaylistBuilder", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property rdj_splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rdj_splash", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property Relocate() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Relocate", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property save() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("save", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Icon similar cu (Icon).
        '''</summary>
        Friend Shared ReadOnly Property Search() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Search", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property Search_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Search_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property type_sweeper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("type_sweeper", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property type_voicetrack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("type_voicetrack", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Caută o resursă localizată de tip System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property undo_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("undo_24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
