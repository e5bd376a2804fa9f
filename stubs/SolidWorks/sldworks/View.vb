' Stand-in for the SolidWorks API type View: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class View
        ''' <summary>The view element (a sheet stands as its own first view) and its document.</summary>
        Friend ReadOnly Element As XElement
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub

        ''' <summary>The next drawing view on the sheet, or Nothing.</summary>
        Public Function GetNextView() As Object
            Dim nxt = If(Element.Name = "sheet", Element.Elements("view").FirstOrDefault, Element.ElementsAfterSelf("view").FirstOrDefault)
            Return If(nxt Is Nothing, Nothing, New View(Doc, nxt))
        End Function
        Public Function ReferencedDocument() As Object
            Throw New NotImplementedException("View.ReferencedDocument")
        End Function
        Public Function ReferencedConfiguration() As Object
            Throw New NotImplementedException("View.ReferencedConfiguration")
        End Function
        ''' <summary>
        ''' The view's first dimension: &lt;dimension name="D1@Sketch1@Part.Part" value= (metres or
        ''' radians) angular="1" inspection="1" tolerance= (swTolType_e) tolmin= tolmax= text1=
        ''' (prefix) text3= (callout above) precision= tolprecision= x= y=/&gt;.
        ''' </summary>
        Public Function GetFirstDisplayDimension() As Object
            Dim first = Element.Elements("dimension").FirstOrDefault
            Return If(first Is Nothing, Nothing, New DisplayDimension(Doc, first))
        End Function
        Public Function GetDimensionCount() As Integer
            Return Element.Elements("dimension").Count
        End Function
        ''' <summary>
        ''' Geometric tolerances: &lt;gtol name= x= y= text= frame1="symbol|value|datum..." frame2=/&gt;.
        ''' </summary>
        Public Function GetGTolCount() As Integer
            Return Element.Elements("gtol").Count
        End Function
        Public Function GetGTols() As Object
            Dim all = Element.Elements("gtol").Select(Function(g) New Gtol(Doc, g)).ToArray
            Return If(all.Length = 0, Nothing, all)
        End Function
        Public Function Details() As Object
            Throw New NotImplementedException("View.Details")
        End Function
        Public Function GetName2() As Object
            Throw New NotImplementedException("View.GetName2")
        End Function
        Public Function GetOutline() As Object
            Throw New NotImplementedException("View.GetOutline")
        End Function
        Public Property FocusLocked As Object
        Public Function [Type]() As Object
            Throw New NotImplementedException("View.[Type]")
        End Function
        Public Function GetSection() As Object
            Throw New NotImplementedException("View.GetSection")
        End Function
        Public Function SetKeepLinkedToBOM(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetKeepLinkedToBOM")
        End Function
        Public Function GetFacettedHlrDisplay() As Object
            Throw New NotImplementedException("View.GetFacettedHlrDisplay")
        End Function
        Public Function GetUseParentDisplayMode() As Object
            Throw New NotImplementedException("View.GetUseParentDisplayMode")
        End Function
        Public Function GetDisplayMode() As Object
            Throw New NotImplementedException("View.GetDisplayMode")
        End Function
        Public Function GetDisplayEdgesInShadedMode() As Object
            Throw New NotImplementedException("View.GetDisplayEdgesInShadedMode")
        End Function
        Public Function SetDisplayMode3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetDisplayMode3")
        End Function
        Public Property [Name] As Object
        Public Function SetName2(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("View.SetName2")
        End Function
        Public Function ScaleRatio() As Object
            Throw New NotImplementedException("View.ScaleRatio")
        End Function
        Public Function UseParentScale() As Object
            Throw New NotImplementedException("View.UseParentScale")
        End Function
        Public Property UseSheetScale As Object
    End Class
End Namespace
