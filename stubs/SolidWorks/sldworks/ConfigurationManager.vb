' Stand-in for the SolidWorks API type ConfigurationManager: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ConfigurationManager
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>The active configuration (ModelDoc.GetActiveConfiguration).</summary>
        Public ReadOnly Property ActiveConfiguration As Configuration
            Get
                Return CType(Doc.GetActiveConfiguration, Configuration)
            End Get
        End Property
    End Class
End Namespace
