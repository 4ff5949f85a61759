Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorneLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property action_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("action_add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property action_remove() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("action_remove"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property hms() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hms"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hmt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hmt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hnn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hnn"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hpm() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("hpm"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
