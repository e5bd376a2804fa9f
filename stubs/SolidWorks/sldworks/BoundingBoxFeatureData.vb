' Stand-in for the SolidWorks API type BoundingBoxFeatureData: only the members SWXHelper calls (see README.md).
Imports System.Globalization

Namespace SolidWorks.Interop.sldworks
    Public Class BoundingBoxFeatureData
        Implements IBoundingBoxFeatureData
        ''' <summary>The document and, for an existing box, the name of its reference plane.</summary>
        Friend Doc As ModelDoc2
        Friend PlaneName As String

        Public Function AccessSelections(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object Implements IBoundingBoxFeatureData.AccessSelections
            Throw New NotImplementedException("BoundingBoxFeatureData.AccessSelections")
        End Function
        Public Function ReleaseSelectionAccess() As Object Implements IBoundingBoxFeatureData.ReleaseSelectionAccess
            Throw New NotImplementedException("BoundingBoxFeatureData.ReleaseSelectionAccess")
        End Function
        Public Property IncludeHiddenBodies As Boolean
        Public Property IncludeSurfaces As Boolean
        ''' <summary>1 optimal (best fit), 2 a plane or face selected when the feature is created.</summary>
        Public Property ReferenceFaceOrPlane As Integer = 1
        ''' <summary>The reference plane of a box made on a plane, else Nothing.</summary>
        Public Function PlanarEntity() As Object
            Dim plane = Doc.FeatureElements.FirstOrDefault(Function(f) CStr(f.@name) = PlaneName)
            Return If(plane Is Nothing, Nothing, New Entity(plane))
        End Function

        ''' <summary>The definition of an existing box feature (attributes hidden, surfaces, reference, plane).</summary>
        Friend Shared Function Read(doc As ModelDoc2, box As XElement) As BoundingBoxFeatureData
            Return New BoundingBoxFeatureData With {.Doc = doc, .IncludeHiddenBodies = Flag(box, "hidden"),
                .IncludeSurfaces = Flag(box, "surfaces"), .ReferenceFaceOrPlane = CInt(box.@reference), .PlaneName = CStr(box.@plane)}
        End Function

        ''' <summary>
        ''' Makes the box feature right after the Origin, on the plane selected when the reference is
        ''' a plane (Nothing when none is), suppressed in the other configurations that suppress new
        ''' features, and writes its properties.
        ''' </summary>
        Friend Function Create(doc As ModelDoc2) As Feature
            Dim plane As Feature = Nothing
            If ReferenceFaceOrPlane <> 1 Then
                plane = doc.Selection.OfType(Of Feature).FirstOrDefault(Function(f) f.GetTypeName = "RefPlane")
                If plane Is Nothing Then Return Nothing
            End If
            Dim name = "Bounding Box", n = 1
            While doc.FeatureElements.Any(Function(f) CStr(f.@name) = name)
                name = "Bounding Box" & n : n += 1
            End While
            Dim active = CStr(doc.ActiveConfigurationElement.@name)
            Dim suppressed = doc.Xml.Root.Elements("configuration").Where(Function(c) Flag(c, "suppressnew") AndAlso CStr(c.@name) <> active).Select(Function(c) CStr(c.@name))
            Dim box = New XElement("feature", New XAttribute("name", name), New XAttribute("type", "BoundingBoxProfileFeat"),
                New XAttribute("hidden", If(IncludeHiddenBodies, "1", "0")), New XAttribute("surfaces", If(IncludeSurfaces, "1", "0")),
                New XAttribute("reference", ReferenceFaceOrPlane), If(plane Is Nothing, Nothing, New XAttribute("plane", plane.Name)),
                If(suppressed.Any, New XAttribute("suppressed", String.Join(";", suppressed)), Nothing))
            Dim origin = doc.Xml.Root.Elements("feature").FirstOrDefault(Function(f) CStr(f.@type) = "OriginProfileFeature")
            If origin Is Nothing Then doc.Xml.Root.Add(box) Else origin.AddAfterSelf(box)
            WriteProperties(doc, box)
            Return New Feature(doc, box)
        End Function

        ''' <summary>
        ''' Writes the Total Bounding Box Length, Width, Thickness (mm) and Volume (mm³) of the
        ''' bodies the box includes into each configuration where it is not suppressed. Optimal:
        ''' the extents sorted, longest first; on a plane: the thickness is the extent along the
        ''' plane's normal, length and width the other two.
        ''' </summary>
        Friend Shared Sub WriteProperties(doc As ModelDoc2, box As XElement)
            Dim bodies = doc.Xml.Root.Elements("body").Where(Function(b) (Not Flag(b, "hidden") OrElse Flag(box, "hidden")) AndAlso
                                                                  (Not Flag(b, "surface") OrElse Flag(box, "surfaces"))).ToList
            Dim size(2) As Double
            If bodies.Count > 0 Then
                For axis = 0 To 2
                    Dim a = axis
                    size(a) = 1000 * (bodies.Max(Function(b) Numbers(b.@max)(a)) - bodies.Min(Function(b) Numbers(b.@min)(a)))
                Next
            End If
            Dim thickness As Double
            Dim others As List(Of Double)
            Dim plane = doc.FeatureElements.FirstOrDefault(Function(f) CStr(f.@name) = CStr(box.@plane))
            If CInt(box.@reference) <> 1 AndAlso plane IsNot Nothing Then
                Dim normal = Array.IndexOf(Numbers(plane.@normal).Select(Function(v) Math.Abs(v)).ToArray, 1.0)
                thickness = size(normal)
                others = size.Where(Function(v, i) i <> normal).OrderByDescending(Function(v) v).ToList
            Else
                Dim sorted = size.OrderByDescending(Function(v) v).ToList
                thickness = sorted(2)
                others = sorted.Take(2).ToList
            End If
            Dim values = {others(0), others(1), thickness, others(0) * others(1) * thickness}
            Dim names = {"Total Bounding Box Length", "Total Bounding Box Width", "Total Bounding Box Thickness", "Total Bounding Box Volume"}
            Dim suppressed = New Feature(doc, box).SuppressedIn
            For Each conf In doc.Xml.Root.Elements("configuration")
                For Each p In conf.Elements("property").Where(Function(e) CStr(e.@source) = CStr(box.@name)).ToList
                    p.Remove()
                Next
                If suppressed.Contains(CStr(conf.@name)) Then Continue For
                Dim manager = New CustomPropertyManager(doc, conf)
                For i = 0 To 3
                    manager.Add3(names(i), swCustomInfoType_e.swCustomInfoText, Math.Round(values(i), 2).ToString(CultureInfo.InvariantCulture), 1)
                    FindProperty(conf, names(i)).SetAttributeValue("source", CStr(box.@name))
                Next
            Next
        End Sub
    End Class
End Namespace
