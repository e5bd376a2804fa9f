' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing">
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     ...
'     <preference name="swUnitsLinear" value="0"/>  document user preference, named as in the enums
'                                                  (swUserPreferenceIntegerValue_e, ..Toggle_e)
'     <mass value="0.3925"/>                        the part's mass in kg (sw-mass in equations)
'     <dimension name="D1@Sketch1" value="0.1"/>    full name, system value (m)
'     <equation value="1.25">"A" = "D1@Sketch1"*2</equation>  evaluated in document units;
'                                                  value: a global variable's last result
'     <component name="Bracket-1" file="Bracket.SLDPRT" configuration="Default" suppressed="1"/>
'                                                  file relative to the assembly's folder; the
'                                                  children of a sub-assembly come from its file
'   </document>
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
