' Stand-in for the SolidWorks API type TextFormat: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class TextFormat
        ''' <summary>
        ''' Each property is an untyped Object that only stores what it is given, unlike the typed
        ''' SolidWorks properties.
        ''' </summary>
        Public Property TypeFaceName As Object
        Public Property CharHeightInPts As Object
        Public Property Bold As Object
        Public Property Italic As Object
        Public Property Underline As Object
        Public Property Strikeout As Object
        Public Property Escapement As Object
        Public Property LineSpacing As Object
        Public Property WidthFactor As Object
        Public Property ObliqueAngle As Object
        Public Property LineLength As Object
        Public Property Vertical As Object
        Public Property BackWards As Object
        Public Property UpsideDown As Object
        Public Property CharSpacingFactor As Object
    End Class
End Namespace
