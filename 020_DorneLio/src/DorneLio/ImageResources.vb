' Gives the rest of the assembly typed, read-only access to the bitmaps and icons embedded under
' the resource base name DorneLio.ImageResources. Every image property follows the same path. It
' reads the Shared ResourceManager property, which builds the manager on first use and caches it.
' It then calls GetObject with a fixed key and the Shared culture field, and casts the Object
' result to the declared Bitmap or Icon. The cached manager and the optional culture override are
' the only state, and both are Shared across all threads. No call order is required, except that a
' Culture assignment only affects reads made after it.
Option Explicit On
Option Strict On

Imports System
Imports System.Resources
Imports System.Globalization

Imports System.Reflection
Imports System.ComponentModel

Namespace DorneLio
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     DebuggerNonUserCodeAttribute()>  _
    Friend Class ImageResources
        
        ''' <summary>
        ''' Built on the first read of ResourceManager and then kept in this Shared field for the
        ''' rest of the process. Every image property reads through it.
        ''' </summary>
        Private Shared resourceMan As Resources.ResourceManager
        
        ''' <summary>
        ''' Nothing until Culture is set. While it is Nothing, each lookup resolves against the
        ''' calling thread's CurrentUICulture, so two threads with different UI cultures can get
        ''' different images from the same property.
        ''' </summary>
        Private Shared resourceCulture As Globalization.CultureInfo
        
        ''' <summary>
        ''' All members are Shared, so no instance is ever needed. The suppression stops code
        ''' analysis from reporting the constructor as uncalled, and Friend keeps it out of other
        ''' assemblies.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            ' Only the base Object constructor runs, so creating an instance touches neither the
            ' cached manager nor the culture field and performs no resource lookup.
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Resources.ResourceManager
            Get
                ' The check and the assignment are not locked. Two threads arriving here together
                ' can each build a manager; both read the same assembly under the same base name,
                ' and whichever assignment runs last is the one kept and returned by every later
                ' call.
                If Object.ReferenceEquals(ImageResources.resourceMan, Nothing) Then
                    ' The base name must equal the manifest name of the embedded .resources data,
                    ' which is "DorneLio.ImageResources" and not this class's full name
                    ' DorneLio.DorneLio.ImageResources. The constructor does not look anything up,
                    ' so a base name with no matching resources still builds a manager; the
                    ' failure only appears on the first GetObject, as a
                    ' MissingManifestResourceException. Satellite assemblies for other cultures
                    ' are searched relative to this assembly.
                    Dim temp As Resources.ResourceManager = New Resources.ResourceManager("DorneLio.ImageResources", GetType(ImageResources).Assembly)
                    ' Once this field holds a manager, the reference check above is false on every
                    ' later read, so every image property goes through this one instance for the
                    ' rest of the process.
                    ImageResources.resourceMan = temp
                End If
                ' The manager can also be used directly to fetch a key built at run time, for
                ' example GetObject("16x16" & name, Culture). Such lookups follow the same culture
                ' fallback and return Nothing for a missing key, so the caller must check the
                ' result before casting.
                Return ImageResources.resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <ComponentModel.EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Globalization.CultureInfo
            Get
                ' Nothing here means "use the thread's CurrentUICulture at lookup time". It is not
                ' replaced by a fixed culture when first read.
                Return ImageResources.resourceCulture
            End Get
            Set
                ' The value is Shared and unsynchronized, so setting it changes the culture of
                ' every later lookup on every thread, not only the caller's. Assigning Nothing
                ' returns to per-thread CurrentUICulture. A culture without its own satellite
                ' resources falls back through its parents to the neutral resources; for example,
                ' fr-CA tries fr-CA, then fr, then neutral.
                ImageResources.resourceCulture = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every image property below follows this pattern. The key string is what gets looked up,
        ''' not the property name, and keys match case-sensitively. Names get a leading underscore
        ''' because a Visual Basic identifier cannot start with a digit. If a key is absent from
        ''' every resource set in the fallback chain, GetObject returns Nothing, and the property
        ''' returns Nothing instead of throwing.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Add() As Bitmap
            Get
                ' The culture is read again on every call, so a change to Culture affects the next
                ' read of any property. Images already handed out keep the culture they were
                ' loaded with.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Add", ImageResources.resourceCulture)
                ' Option Strict needs this explicit conversion from Object. If the key is missing,
                ' CType turns Nothing into Nothing. If the key holds an object of another type,
                ' such as an Icon, this line throws InvalidCastException, so the declared type
                ' must match what the resource data holds for the key.
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The key "16x16announce" is lower case after its prefix. Because the manager's IgnoreCase
        ''' stays at its default of False, a lookup of "16x16Announce" would not find this entry.
        ''' Setting IgnoreCase on the shared manager would change matching for every property at
        ''' once.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16announce() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16announce", ImageResources.resourceCulture)
                ' A Nothing from a key absent in every fallback culture passes through this cast
                ' unchanged, so a caller that does not check the result only fails later, where it
                ' first dereferences the image.
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' _16x16Backward and _16x16Forward read two unrelated keys, and nothing in this class ties
        ''' them together, so replacing one image leaves the other unchanged.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Backward() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Backward", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Calendar" and "32x32_calendar" differ in prefix, separator and case, so they are
        ''' separate resource entries even though the trailing word is the same.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Calendar() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Calendar", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Only the key "16x16Check" decides which image comes back; the property name just adds
        ''' the leading underscore.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Check() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Check", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Close" and "16x16fileclose" are separate keys. A lookup of one never falls back to
        ''' the other, since culture fallback only changes which resource set is searched, not the
        ''' key.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Close() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Close", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The key "16x16controlforward" has no hyphen, unlike "control-forward_24" further down,
        ''' so these two properties read different entries.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16controlforward() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16controlforward", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16controlstop" is not related to "24x24Stop". Each property names its own key, and
        ''' no lookup here tries a second key when the first is missing.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16controlstop() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16controlstop", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Database" and "32x32_database" are distinct keys, and would stay distinct even
        ''' with IgnoreCase set, because their prefixes differ.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Database() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Database", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The trailing digit in "16x16Delete2" is part of the key. Dropping it from the string
        ''' would quietly return the image read by _16x16Delete instead, with no error.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Delete() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Delete", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Delete2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Delete2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so _16x16down and _16x16Down2 can coexist only
        ''' because of the trailing 2. A property for a key "16x16Down" would clash with this one by
        ''' name.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16down() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16down", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads "16x16Down2", a key distinct from "16x16down" both in the case of its first letter
        ''' and in the trailing digit.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Down2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Down2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' This key shares its first letters with "16x16down" and "16x16Down2" but is independent
        ''' of them. GetObject needs an exact key match, not a prefix match.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16DownHarddisk() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16DownHarddisk", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads "16x16Edit", which is separate from "32x32_edit" and "32x32_edit_page".
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Edit() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Edit", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Erase() As Bitmap
            Get
                ' GetObject runs on every read of _16x16Erase, so repeated reads repeat the lookup
                ' rather than reusing a result held by this class.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Erase", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16fileclose" is all lower case, and its property name keeps that spelling after the
        ''' underscore.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16fileclose() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16fileclose", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The underscore inside "16x16find_base" is part of the key itself, not a replacement
        ''' character, so the property name matches the key exactly after its leading underscore.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16find_base() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16find_base", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Folder() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Folder", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16FolderAdd" is its own key, not "16x16Folder" combined with anything; each property
        ''' performs exactly one lookup.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16FolderAdd() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16FolderAdd", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The name mirrors _16x16Backward, but the two lookups share nothing besides the manager
        ''' and the culture.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Forward() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Forward", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Help", "16x16Help2" and "16x16HelpRed" are three distinct keys. Changing one entry
        ''' in the resources changes only the property reading that exact string.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Help() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Help", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Help2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Help2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16HelpRed() As Bitmap
            Get
                ' An exact, case-sensitive match on "16x16HelpRed" is required; a lookup spelled
                ' "16x16Helpred" would not find this entry.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16HelpRed", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Import" and "16x16Import2" are Bitmaps, whereas the unprefixed "importsong" and
        ''' "massimport" entries are read as Icons.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Import() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Import", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Import2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Import2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Information" and "32x32_info" are separate keys, so the two images can differ if
        ''' either entry is replaced.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Information() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Information", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Music() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Music", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Play", "16x16PlayForward" and "24x24Play" are three separate keys; sharing a word
        ''' in the key does not link the entries.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Play() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Play", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16PlayForward() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16PlayForward", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Playlist" is a Bitmap, while "PlaylistBuilder" near the end of the class is read
        ''' as an Icon from a different key.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Playlist() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Playlist", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Refresh" and "32x32_refresh" differ in prefix, separator and case, so each getter
        ''' can only return its own entry.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Refresh() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Refresh", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Unlike the other 16x16 entries, this one is read as an Icon. Changing the property type
        ''' or the cast to Bitmap while the resource holds an Icon would make every read throw
        ''' InvalidCastException. Icon does not derive from Image, so callers that need an Image
        ''' must convert it, for example with ToBitmap.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Relocate() As Icon
            Get
                ' The lookup is the same as in the Bitmap properties; only the declared type and
                ' the cast below differ, so the culture and fallback rules apply unchanged.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Relocate", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Remove" differs from "16x16Remove_1" only by the suffix, and both differ from
        ''' "32x32_remove".
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Remove() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Remove", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The "_1" belongs to the key, so this property name is the key with one leading
        ''' underscore, not an added counter.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Remove_1() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Remove_1", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Rotations() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Rotations", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16Save" is a Bitmap. "16x16save-alt", "32x32_save" and the Icon key "save" are
        ''' separate entries read by other properties.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Save() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Save", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16save_alt() As Bitmap
            Get
                ' The key contains a hyphen, so the property name has an underscore in its place.
                ' Only the string passed to GetObject decides which image is returned.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16save-alt", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16search" and "16x16Search2" differ in case as well as in the digit, and the
        ''' lower-case s must be kept in this key.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16search() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16search", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Search2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Search2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16sound() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16sound", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16time" and "16x16Timer" are not case variants of one key. The second is one letter
        ''' longer and reads its own entry.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16time() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16time", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16Timer() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Timer", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The "2" ends the key "16x16Tools2". "32x32_tools" is a separate key with a different
        ''' prefix and separator.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16Tools2() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16Tools2", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "16x16up", "32x32_up" and "control-up_24" are three separate keys.
        ''' </summary>
        Friend Shared ReadOnly Property _16x16up() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16up", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _16x16utilities() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("16x16utilities", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The leading number belongs to the key and must be kept exactly. The property name only
        ''' adds the underscore prefix the language requires.
        ''' </summary>
        Friend Shared ReadOnly Property _23_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("23_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The key "24_24x24" gives the name _24_24x24. Only the leading underscore is added, since
        ''' every other character of the key is valid in an identifier.
        ''' </summary>
        Friend Shared ReadOnly Property _24_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("24_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "24x24Headphones" has no separator after its "24x24" prefix, unlike the "32x32_"
        ''' entries, so a prefix that includes the underscore matches only one of the two groups.
        ''' </summary>
        Friend Shared ReadOnly Property _24x24Headphones() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("24x24Headphones", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "24x24Play" is separate from "16x16Play"; which one a caller gets depends only on the
        ''' property it reads.
        ''' </summary>
        Friend Shared ReadOnly Property _24x24Play() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("24x24Play", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _24x24Restart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("24x24Restart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "24x24Stop" is distinct from "16x16controlstop"; no key in this class is derived from
        ''' another.
        ''' </summary>
        Friend Shared ReadOnly Property _24x24Stop() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("24x24Stop", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The numbered keys from "23_24x24" to "32_24x24" run consecutively and are read the same
        ''' way; only the digits before the first underscore change.
        ''' </summary>
        Friend Shared ReadOnly Property _25_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("25_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _26_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("26_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _27_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("27_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _28_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("28_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _29_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("29_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _30_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("30_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _31_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("31_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32_24x24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The keys from here on use "32x32_" with an underscore, so each property name is the key
        ''' with one underscore in front and no other change.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_accept() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_accept", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_add", "32x32_add_page" and "32x32_add_to_shopping_cart" begin the same way but
        ''' are matched whole. A lookup never returns an entry whose key merely starts with the
        ''' given string.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_add() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_add", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_add_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_add_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_add_to_shopping_cart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_add_to_shopping_cart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_attachment() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_attachment", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_back" and "32x32_next" are independent entries, and nothing here pairs them.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_back() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_back", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_calculator() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_calculator", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_calendar" is separate from "16x16Calendar" despite the shared word.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_calendar() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_calendar", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_chart", "32x32_chart_down" and "32x32_chart_up" are three keys; the unprefixed
        ''' "chart_down" and "Chart (Alt 2)" are two more.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_chart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_chart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_chart_down() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_chart_down", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_chart_up() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_chart_up", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_clock" is a Bitmap, while the unprefixed "clock" is an Icon read by another
        ''' property.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_clock() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_clock", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_cloud_comment() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_cloud_comment", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_comment" and "32x32_cloud_comment" are separate entries, because matching is on
        ''' the full key.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_comment() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_comment", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_cut() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_cut", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_database() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_database", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_delete" and "32x32_delete_page" are separate keys, as are "16x16Delete" and
        ''' "16x16Delete2".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_delete() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_delete", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_delete_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_delete_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Each of the four keys ending in "_currency_sign" is looked up on its own. No property
        ''' builds a key from parts at run time, so each string must be spelled out in full.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_dollar_currency_sign() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_dollar_currency_sign", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_download" and "32x32_download_page" are separate entries.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_download() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_download", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_download_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_download_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_edit() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_edit", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_edit_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_edit_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_email", "32x32_mail", "32x32_receive_mail", "32x32_send_mail" and
        ''' "32x32_search_mail" are five separate keys, and no lookup here substitutes one for
        ''' another.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_email() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_email", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_equalizer() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_equalizer", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_euro_currency_sign() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_euro_currency_sign", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_favorite() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_favorite", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_film() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_film", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Within this class, "32x32_find" has no tie to "16x16find_base" or to the Icon key
        ''' "Search"; each property reads one key.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_find() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_find", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_folder" and "16x16Folder" differ in prefix, separator and the case of the "f".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_folder() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_folder", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_full_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_full_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_globe() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_globe", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_help" is distinct from "16x16Help", "16x16Help2" and "16x16HelpRed".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_help() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_help", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_home() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_home", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_id_card() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_id_card", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_info" shares only a word with "16x16Information"; the two keys never match each
        ''' other.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_info() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_info", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_iphone() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_iphone", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_ipod() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_ipod", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_light_bulb() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_light_bulb", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_lock" and "32x32_unlock" are separate entries, and reading one never touches the
        ''' other.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_lock() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_lock", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_mail() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_mail", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_mobile_phone() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_mobile_phone", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_monitor() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_monitor", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_new" and "32x32_new_page" are matched whole, so adding text to either string
        ''' would point the property at a different entry.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_new() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_new", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_new_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_new_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_next() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_next", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_page_accept" is separate from "32x32_accept". Word order within a key matters
        ''' because the full string must match.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_page_accept() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_page_accept", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_photo_camera() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_photo_camera", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_pin() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_pin", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_prize_winner() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_prize_winner", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_process() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_process", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_promotion() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_promotion", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_protection() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_protection", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_put_in_shopping_cart", "32x32_add_to_shopping_cart",
        ''' "32x32_remove_from_shopping_cart", "32x32_shopping_cart" and
        ''' "32x32_shopping_cart_accept" are five distinct keys.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_put_in_shopping_cart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_put_in_shopping_cart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_puzzle() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_puzzle", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_receive_mail() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_receive_mail", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_refresh" is separate from "16x16Refresh".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_refresh() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_refresh", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_remove" is separate from "16x16Remove" and "16x16Remove_1".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_remove() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_remove", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_remove_from_shopping_cart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_remove_from_shopping_cart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_rss() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_rss", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_save" is a Bitmap, distinct from the Bitmap "16x16Save" and from the Icon read by
        ''' save.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_save() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_save", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_search_mail() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_search_mail", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_send_mail() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_send_mail", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_shopping_cart() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_shopping_cart", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_shopping_cart_accept() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_shopping_cart_accept", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_star() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_star", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_sterling_pound_currency_sign() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_sterling_pound_currency_sign", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_television() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_television", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_text_page() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_text_page", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_tools" is separate from "16x16Tools2".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_tools() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_tools", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_trash() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_trash", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_unlock() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_unlock", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_up" is separate from "16x16up" and "control-up_24".
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_up() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_up", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_user" and "32x32_users" differ by one trailing letter, and the shorter key does
        ''' not match the longer one.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_user() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_user", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_users() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_users", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_warning() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_warning", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_yen_currency_sign() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_yen_currency_sign", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "32x32_zoom", "32x32_zoom_in" and "32x32_zoom_out" are three separate keys, and each
        ''' property passes its full string.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_zoom() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_zoom", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _32x32_zoom_in() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_zoom_in", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the last of the "32x32_" entries; the numbered "33_24x24" follows it in this
        ''' class.
        ''' </summary>
        Friend Shared ReadOnly Property _32x32_zoom_out() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("32x32_zoom_out", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Members are ordered by key string, ignoring case. That is why "33_24x24" follows the
        ''' 32x32 block and "categories" precedes "Chart (Alt 2)". Keeping that order makes
        ''' duplicate keys easy to spot when entries are added.
        ''' </summary>
        Friend Shared ReadOnly Property _33_24x24() As Bitmap
            Get
                ' This lookup matches the "23_24x24" to "32_24x24" series in form; only its
                ' position in the class differs.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("33_24x24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, keys carry no size prefix, and several entries are Icons rather than
        ''' Bitmaps. Check each property's return type before assigning it where an Image is
        ''' expected.
        ''' </summary>
        Friend Shared ReadOnly Property apps_16() As Bitmap
            Get
                ' The "_16" in "apps_16" ends the key instead of leading it, so the property name
                ' needs no added underscore and equals the key.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("apps_16", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "ball_green", "ball_red" and "ball_yellow" are three keys read by three properties. No
        ''' property here chooses between them; each returns only its own entry.
        ''' </summary>
        Friend Shared ReadOnly Property ball_green() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("ball_green", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ball_red() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("ball_red", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ball_yellow() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("ball_yellow", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        Friend Shared ReadOnly Property bg_bar() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("bg_bar", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Read as an Icon. Assigning the result where a Bitmap is expected needs a conversion
        ''' first.
        ''' </summary>
        Friend Shared ReadOnly Property categories() As Icon
            Get
                ' Like every Icon property here, the cast below accepts only an Icon or Nothing
                ' from this lookup.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("categories", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Chart__Alt_2_() As Bitmap
            Get
                ' The key contains spaces and parentheses, which cannot appear in an identifier.
                ' Each of them becomes an underscore in the property name: "Chart (Alt 2)" gives
                ' Chart__Alt_2_, with the doubled underscore from space plus "(" and the trailing
                ' one from ")". Renaming the property leaves the key unchanged.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("Chart (Alt 2)", ImageResources.resourceCulture)
                ' Keys containing spaces, such as this one and "Paper Clip", can still be read
                ' directly from the manager by passing the exact spaced string.
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' This key is separate from "32x32_chart_down". The two properties read different entries
        ''' and can be changed independently.
        ''' </summary>
        Friend Shared ReadOnly Property chart_down() As Bitmap
            Get
                ' Reads the unprefixed "chart_down", not "32x32_chart_down"; the shared culture
                ' applies to both in the same way.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("chart_down", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The property name equals the key "Clipboard". Inside this class an unqualified Clipboard
        ''' therefore names this property, so any other Clipboard type would need its namespace
        ''' written out here.
        ''' </summary>
        Friend Shared ReadOnly Property Clipboard() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("Clipboard", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' This "clock" entry is an Icon, while _32x32_clock reads a different key holding a
        ''' Bitmap. Replacing one with the other changes the type the caller receives.
        ''' </summary>
        Friend Shared ReadOnly Property clock() As Icon
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("clock", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' Read as an Icon; "configuration" has no prefixed Bitmap counterpart among the keys read
        ''' in this class.
        ''' </summary>
        Friend Shared ReadOnly Property configuration() As Icon
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("configuration", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        Friend Shared ReadOnly Property control_down_24() As Bitmap
            Get
                ' Hyphens in these keys become underscores in the property names, so
                ' "control-down_24" is read through control_down_24. A new entry must keep the
                ' hyphenated key exactly as stored.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("control-down_24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "control-forward_24" is separate from "16x16controlforward"; the hyphen and the "_24"
        ''' ending are both part of the key.
        ''' </summary>
        Friend Shared ReadOnly Property control_forward_24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("control-forward_24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' The key "control-skip-bw_24" has two hyphens and one underscore, and all three become
        ''' underscores in control_skip_bw_24. The property name alone therefore does not show which
        ''' separator the key uses.
        ''' </summary>
        Friend Shared ReadOnly Property control_skip_bw_24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("control-skip-bw_24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same mapping as control_skip_bw_24: "control-skip-fw_24" becomes
        ''' control_skip_fw_24.
        ''' </summary>
        Friend Shared ReadOnly Property control_skip_fw_24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("control-skip-fw_24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Reads "control-up_24", which has the same form as the key read by control_down_24; each
        ''' property reads only its own key.
        ''' </summary>
        Friend Shared ReadOnly Property control_up_24() As Bitmap
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("control-up_24", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' Read as an Icon, like the other unprefixed entries that declare Icon.
        ''' </summary>
        Friend Shared ReadOnly Property Events() As Icon
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("Events", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' Read as an Icon. A missing key returns Nothing, so any use that sets a form or control
        ''' icon gets Nothing rather than an exception.
        ''' </summary>
        Friend Shared ReadOnly Property importsong() As Icon
            Get
                ' "importsong" is an Icon, separate from the Bitmap keys "16x16Import" and
                ' "16x16Import2" and from the Icon "massimport".
                Dim obj As Object = ImageResources.ResourceManager.GetObject("importsong", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' Read as an Icon. Like every entry here, it is fetched on each access rather than held in
        ''' a field of this class.
        ''' </summary>
        Friend Shared ReadOnly Property MainIcon() As Icon
            Get
                ' The cast already yields an Icon, so the result can go to a form's Icon property
                ' without conversion.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("MainIcon", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        Friend Shared ReadOnly Property massimport() As Icon
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("massimport", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Paper_Clip() As Bitmap
            Get
                ' The key "Paper Clip" contains a space, which becomes the underscore in
                ' Paper_Clip.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("Paper Clip", ImageResources.resourceCulture)
                Return CType(obj,Bitmap)
            End Get
        End Property
        
        ''' <summary>
        ''' "PlaylistBuilder" is an Icon and shares no key with the Bitmap "16x16Playlist".
        ''' </summary>
        Friend Shared ReadOnly Property PlaylistBuilder() As Icon
            Get
                Dim obj As Object = ImageResources.ResourceManager.GetObject("PlaylistBuilder", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' "save" is an Icon and separate from the Bitmap keys "16x16Save" and "32x32_save". Visual
        ''' Basic identifiers ignore case, so a future key differing only in case from an existing
        ''' one would need a different property name.
        ''' </summary>
        Friend Shared ReadOnly Property save() As Icon
            Get
                ' Even with IgnoreCase set to True, "save" would not match "16x16Save" or
                ' "32x32_save", because those keys carry a prefix; only a key equal to "save"
                ' apart from case would.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("save", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
        
        ''' <summary>
        ''' "Search" is an Icon, separate from the Bitmap keys "16x16search" and "16x16Search2".
        ''' Callers that expect a Bitmap cannot use this property without converting it.
        ''' </summary>
        Friend Shared ReadOnly Property Search() As Icon
            Get
                ' As with save, case-insensitive matching would still keep "Search" apart from
                ' "16x16search" and "16x16Search2", since the prefixed keys are longer.
                Dim obj As Object = ImageResources.ResourceManager.GetObject("Search", ImageResources.resourceCulture)
                Return CType(obj,Icon)
            End Get
        End Property
    End Class
End Namespace
