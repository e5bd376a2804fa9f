' Stand-in for the SolidWorks API type Note: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class Note
        Implements INote
        Public Function SetName(Optional arg1 As Object = Nothing) As Object Implements INote.SetName
            Throw New NotImplementedException("Note.SetName")
        End Function
        Public Function SetText(Optional arg1 As Object = Nothing) As Object Implements INote.SetText
            Throw New NotImplementedException("Note.SetText")
        End Function
        Public Property BehindSheet As Object Implements INote.BehindSheet
        Public Function GetTextFormat() As Object Implements INote.GetTextFormat
            Throw New NotImplementedException("Note.GetTextFormat")
        End Function
        Public Function GetAnnotation() As Object Implements INote.GetAnnotation
            Throw New NotImplementedException("Note.GetAnnotation")
        End Function
        Public Function GetExtent() As Object Implements INote.GetExtent
            Throw New NotImplementedException("Note.GetExtent")
        End Function
        Public Property Angle As Object
        Public Function SetBalloon(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetBalloon")
        End Function
        Public Function SetTextFormat(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextFormat")
        End Function
        Public Function SetTextJustification(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("Note.SetTextJustification")
        End Function
        Public Function GetText() As Object
            Throw New NotImplementedException("Note.GetText")
        End Function
    End Class
End Namespace
