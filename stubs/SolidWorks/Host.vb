' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing">
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     <feature name="Fillet1" type="Fillet" color="0 0 255"/>     features (sub-features nested),
'                                                                 own colour; type="BaseBody" for
'                                                                 a plain body, "Stock" (path=)
'                                                                 for a derived part
'     <body name="Boss-Extrude1" min=".." max=".." color="..">    bodies, named after the feature
'       <face name="Face1" color="0 255 0"/>                      that made them, and their faces
'     </body>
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
        ''' A property value with each $PRP:"Name" replaced by the value of the document's file
        ''' property Name ("" when there is none).
        ''' </summary>
        Friend Function ResolveLinks(doc As ModelDoc, value As String) As String
            Return Text.RegularExpressions.Regex.Replace(If(value, ""), "\$PRP:""([^""]*)""",
                Function(m) New CustomPropertyManager(doc.Xml.Root, doc).Get(m.Groups(1).Value))
        End Function

        ''' <summary>
        ''' Reads a document file and makes the document object of its type.
        ''' </summary>
        Friend Function LoadDocument(path As String) As ModelDoc2
            Dim xml = XDocument.Load(NativePath(path))
            Dim doc As ModelDoc2
            Select Case CStr(xml.Root.Attribute("type"))
                Case "part" : doc = New PartDoc
                Case "assembly" : doc = New AssemblyDoc
                Case "drawing" : doc = New DrawingDoc
                Case Else : Throw New InvalidDataException("Unknown document type in " & path)
            End Select
            doc.Xml = xml
            doc.PathName = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Return doc
        End Function

    End Module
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
