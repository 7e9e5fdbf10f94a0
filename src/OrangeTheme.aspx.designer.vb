Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class OrangeTheme
        Inherits System.Web.UI.PageTheme

        Private __controlSkins As System.Collections.Specialized.HybridDictionary
        Private __linkedStyleSheets As String()
        Private Shared __initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            __controlSkins = New System.Collections.Specialized.HybridDictionary(0)
            Me.__linkedStyleSheets = New String() {"~/App_Themes/OrangeTheme/Orange.css"}
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property AppRelativeTemplateSourceDirectory As String
            Get
                Return "/AF_Production_2010/App_Themes/OrangeTheme/"
            End Get
        End Property

        Protected Overrides ReadOnly Property ControlSkins As IDictionary
            Get
                Return __controlSkins
            End Get
        End Property

        Protected Overrides ReadOnly Property LinkedStyleSheets As String()
            Get
                Return __linkedStyleSheets
            End Get
        End Property
    End Class
End Namespace
