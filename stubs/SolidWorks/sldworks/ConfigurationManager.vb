' Stand-in for the SolidWorks API type ConfigurationManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ConfigurationManager
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>The active configuration (ModelDoc.ActiveConfigurationElement).</summary>
        Public ReadOnly Property ActiveConfiguration As Configuration
            Get
                Dim conf = Doc.ActiveConfigurationElement
                Return If(conf Is Nothing, Nothing, New Configuration(conf))
            End Get
        End Property
    End Class
End Namespace
