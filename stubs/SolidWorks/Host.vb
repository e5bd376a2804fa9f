' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing" [toolbox="1|2"]>     toolbox: swToolboxPartType_e
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     <configuration name="Flat" parent="Default"/>                derived configuration (parent);
'       attributes alternate, usealternate, bompartno, suppressnew, rebuildmark: its BOM and
'       advanced options
'     <feature name="Front Plane" type="RefPlane" normal="0 0 1"/> features in tree order, sub-
'     <feature name="Cut-List-Item1" type="CutListFolder">        features nested; a cut-list item
'       <property .../>                                           holds its properties;
'     </feature>                                                  suppressed="A;B": configurations
'                                                                 in which a feature is suppressed
'     <feature type="BoundingBoxProfileFeat" hidden="0" surfaces="0" reference="1" plane="Top Plane"/>
'     <property ... source="Bounding Box"/>                        written by that feature, not editable
'     <body name="B1" min="0 0 0" max="0.1 0.05 0.01"/>           extents in metres; hidden="1",
'                                                                 surface="1", sheetmetal="1"
'     <feature name="Fillet1" type="Fillet" color="0 0 255"/>     own colour of a feature or body;
'     <body name="Boss-Extrude1" ... color="..">                  bodies are named after the
'       <face name="Face1" color="0 255 0"/>                      feature that made them; faces
'     </body>                                                     with their own colour
'     <feature name="Imported1" type="BaseBody"/>                 a plain body; type="Stock" (path=)
'                                                                 a derived part
'     <preference name="swUnitsLinear" value="0"/>                 a document user preference, named
'                                                                 as in its enum (swUserPreferenceIntegerValue_e,
'                                                                 ..Toggle_e), or by number (684); a
'                                                                 text format one (..TextFormat_e) has
'                                                                 font and points instead of value
'     <mass value="0.3925"/>                        the part's mass in kg (sw-mass in equations)
'     <dimension name="D1@Sketch1" value="0.1"/>    full name, system value (m)
'     <equation value="1.25">"A" = "D1@Sketch1"*2</equation>  evaluated in document units;
'                                                  value: a global variable's last result
'     <component name="Bracket-1" file="Bracket.SLDPRT" configuration="Default" suppressed="1"/>
'                                                  file relative to the assembly's folder (or a
'                                                  full path); the children of a sub-assembly come
'                                                  from its file
'     <feature name="Bill of Materials1" type="BomFeat">            a drawing's BOM (Feature.vb)
'       <table header="top|bottom">                               its table (TableAnnotation.vb)
'         <column type="202" width="0.015" hidden="1"/>           type: BOM column type; width m
'         <row height="0.006" hidden="1"><cell>1</cell>...        cells in column order (font, points)
'           <component name="Bracket-1" file="Bracket.SLDPRT" configuration="Default"/>
'         </row>                                                  the row's components
'       </table>
'     </feature>
'     <feature type="SketchBlockDef" name x y>lines, notes</feature>  block definition (SketchManager.vb)
'     <sheet name paper scale active>                              drawing sheets (Sheet.vb)
'       <format name="A4 - Landscape">notes</format>               its sheet format (Sheet.vb)
'       <view name type model configuration scale outline ...>     views (View.vb)
'         <dimension name value inspection="1" tolerance tolmin tolmax text1 text3 x y/>  its dimensions (View.vb)
'         <gtol name text frame1="symbol|value|datum" frame2 x y/>  geometric tolerances (View.vb)
'       <sketchline x1 y1 x2 y2 color/>                            sheet sketch lines (SketchManager.vb)
'       <hatch id pattern boundary solid color/>                   boundary hatches (SketchManager.vb)
'       <blockinstance definition name x y/>                       blocks placed (SketchManager.vb)
'       <table type="general" name x y>columns, rows</table>       general table, cells as a BOM's
'       <note name text x y balloon dangling .../>                 notes of a sheet, format or view (Note.vb)
'       <sfsymbol name type x y sampling method .../>              surface finish symbols (SFSymbol.vb)
'     </sheet>
'     ...
'   </document>
' New documents start from the templates in templates/ beside the library (Part.PRTDOT).
'
' The elements below <document> grow with the callers: each member that reads the model says at
' its place which elements and attributes it uses.
Imports System.Xml.Linq

Namespace SolidWorks.Interop.sldworks
    Friend Module Host

        ''' <summary>
        ''' The stand-in reports Windows-style paths, as the callers cut them at "\".
        ''' </summary>
        Friend Function WindowsPath(path As String) As String
            Return path.Replace("/"c, "\"c)
        End Function

        Friend Function NativePath(path As String) As String
            Return path.Replace("\"c, "/"c)
        End Function

        ''' <summary>
        ''' Metres in one unit of swLengthUnit_e (mm, cm, m, in, ft, ft-in, Å, nm, µm, mil, µin).
        ''' </summary>
        Friend ReadOnly MetresPerLengthUnit As Double() = {0.001, 0.01, 1, 0.0254, 0.3048, 0.0254, 0.0000000001, 0.000000001, 0.000001, 0.0000254, 0.0000000254}

        ''' <summary>
        ''' Kilograms in one unit of swUnitsMassPropMass_e (1 mg, 2 g, 3 kg, 4 lb).
        ''' </summary>
        Friend ReadOnly KilogramsPerMassUnit As Double() = {0, 0.000001, 0.001, 1, 0.45359237}

        ''' <summary>
        ''' Reads a document file and makes the document object of its type.
        ''' </summary>
        Friend Function LoadDocument(path As String) As ModelDoc2
            Return MakeDocument(XDocument.Load(NativePath(path)), WindowsPath(IO.Path.GetFullPath(NativePath(path))))
        End Function

        ''' <summary>
        ''' A new document that was never saved (no path), as File, New makes it; the type is
        ''' given by a document extension such as ".SLDPRT".
        ''' </summary>
        Friend Function NewDocument(extension As String) As ModelDoc2
            Dim type = {"part", "assembly", "drawing"}(Array.IndexOf({".sldprt", ".sldasm", ".slddrw"}, extension.ToLower))
            Return MakeDocument(New XDocument(<document type=<%= type %>><configuration name="Default" active="1"/></document>), "")
        End Function

        Private Function MakeDocument(xml As XDocument, path As String) As ModelDoc2
            Dim doc As ModelDoc2
            Select Case CStr(xml.Root.Attribute("type"))
                Case "part" : doc = New PartDoc
                Case "assembly" : doc = New AssemblyDoc
                Case "drawing" : doc = New DrawingDoc
                Case Else : Throw New InvalidDataException("Unknown document type in " & path)
            End Select
            doc.Xml = xml
            doc.PathName = path
            Return doc
        End Function

        ''' <summary>
        ''' Replaces each $PRP:"name" in a value by the resolved value of that property, looked up
        ''' first among the owner's properties, then among the file's; and each
        ''' "SW-name@@@Cut-List-Item1@Part.SLDPRT" by that property of that cut-list item.
        ''' </summary>
        Friend Function ResolveLinks(owner As XElement, value As String, Optional depth As Integer = 0) As String
            Dim resolved = Text.RegularExpressions.Regex.Replace(If(value, ""), "\$PRP:""([^""]*)""",
                Function(m)
                    Dim p = FindProperty(owner, m.Groups(1).Value)
                    If p Is Nothing Then p = FindProperty(owner.Document.Root, m.Groups(1).Value)
                    If p Is Nothing OrElse depth > 10 Then Return ""
                    Return ResolveLinks(p.Parent, CStr(p.@value), depth + 1)
                End Function)
            Return Text.RegularExpressions.Regex.Replace(resolved, """SW-([^""@]*)@@@([^""@]*)@[^""]*""",
                Function(m)
                    Dim item = owner.Document.Root.Descendants("feature").FirstOrDefault(Function(f) CStr(f.@name) = m.Groups(2).Value)
                    Dim p = If(item Is Nothing, Nothing, FindProperty(item, m.Groups(1).Value))
                    If p Is Nothing OrElse depth > 10 Then Return ""
                    Return ResolveLinks(item, CStr(p.@value), depth + 1)
                End Function)
        End Function

        ''' <summary>The elements that are annotations of a sheet, a sheet format or a view.</summary>
        Friend ReadOnly AnnotationElements As String() = {"note", "dimension", "gtol", "sfsymbol"}

        Friend Function IsAnnotation(el As XElement) As Boolean
            Return AnnotationElements.Contains(el.Name.LocalName)
        End Function

        ''' <summary>The named property among the owner's children (name without regard to case).</summary>
        Friend Function FindProperty(owner As XElement, name As String) As XElement
            Return owner.Elements("property").FirstOrDefault(Function(p) String.Equals(CStr(p.@name), name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>The numbers of an attribute such as min="0 0 0.01".</summary>
        Friend Function Numbers(text As String) As Double()
            Return text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) Double.Parse(t, Globalization.CultureInfo.InvariantCulture)).ToArray
        End Function

        ''' <summary>An attribute read as a flag: "1" is set.</summary>
        Friend Function Flag(e As XElement, name As String) As Boolean
            Return CStr(e.Attribute(name)) = "1"
        End Function

        ''' <summary>Sets or clears a flag attribute.</summary>
        Friend Sub SetFlag(e As XElement, name As String, value As Object)
            e.SetAttributeValue(name, If(CBool(value), "1", "0"))
        End Sub

        ''' <summary>
        ''' The full Windows-style path of a file a document names (a component's file, a view's
        ''' model): a relative name is taken from the document's folder.
        ''' </summary>
        Friend Function ReferencedPath(owner As ModelDoc, file As String) As String
            Dim folder = IO.Path.GetDirectoryName(NativePath(owner.PathName))
            Return WindowsPath(IO.Path.GetFullPath(IO.Path.Combine(folder, NativePath(file))))
        End Function

        ''' <summary>A number attribute read with the invariant culture, or the default.</summary>
        Friend Function Num(el As XElement, name As String, Optional [default] As Double = 0) As Double
            Dim a = el.Attribute(name)
            Return If(a Is Nothing, [default], Double.Parse(a.Value, Globalization.CultureInfo.InvariantCulture))
        End Function

        ''' <summary>Writes a number attribute with the invariant culture.</summary>
        Friend Sub SetNum(el As XElement, name As String, value As Double)
            el.SetAttributeValue(name, value.ToString(Globalization.CultureInfo.InvariantCulture))
        End Sub

    End Module

    ''' <summary>
    ''' What the stand-in's objects of the model share: the element that is the object in the
    ''' document's XML (a feature, configuration, sheet, view, note, table ...) and that document.
    ''' </summary>
    Public MustInherit Class DocumentElement
        Friend ReadOnly Doc As ModelDoc2
        Friend ReadOnly Element As XElement

        Friend Sub New(doc As ModelDoc2, element As XElement)
            Me.Doc = doc
            Me.Element = element
        End Sub
    End Class
End Namespace

Namespace SWXHelper
    ''' <summary>
    ''' Stand-in for Visual Basic's GetObject, which cannot reach a running program under Mono: the
    ''' running SolidWorks is this stand-in's. Unqualified calls in SWXHelper bind here first.
    ''' </summary>
    Public Module RunningObjects
        Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
            If PathName Is Nothing AndAlso String.Equals([Class], "SldWorks.Application", StringComparison.OrdinalIgnoreCase) Then
                Return SolidWorks.Interop.sldworks.SldWorks.Running
            End If
            Return Interaction.GetObject(PathName, [Class])
        End Function
    End Module
End Namespace
