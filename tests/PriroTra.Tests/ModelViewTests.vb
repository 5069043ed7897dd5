Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

''' <summary>
''' View VRML and Surface Summary of a chosen gbXML model. The stylesheets are looked up beside
''' Application.ExecutablePath, which Mono takes from the command line, so while a test runs the
''' command line is the one that starts PriroTra.exe.
''' </summary>
Public Class ModelViewTests
    Inherits WithStandIn

    ''' <summary>
    ''' The "__Internal" library name binds this entry point inside the running Mono runtime itself
    ''' rather than in a separate native library.
    ''' </summary>
    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    ''' <summary>
    ''' A field initializer runs before the constructor body, so this captures the test host's own
    ''' arguments before the constructor replaces them, and Dispose can put them back.
    ''' </summary>
    Private ReadOnly commandLine() As String = Environment.GetCommandLineArgs()

    Public Sub New()
        ' A one-element argv makes PriroTra.exe in the test's base directory the executable path,
        ' whatever host actually started the tests.
        mono_runtime_set_main_args(1, {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PriroTra.exe")})
    End Sub

    Public Overrides Sub Dispose()
        ' The command line is restored before the base class stops the service. Test
        ' parallelization is disabled for the assembly, so no other test runs while it is altered.
        mono_runtime_set_main_args(commandLine.Length, commandLine)
        MyBase.Dispose()
    End Sub

    Private Shared Function Surface(ByVal id As String, ByVal type As String, ByVal width As Integer, ByVal height As Integer) As String
        ' Every point has y = 0, so each surface is a vertical rectangle in the x–z plane, listed
        ' corner by corner from the origin: for 10 by 8, (0,0,0), (10,0,0), (10,0,8), (0,0,8).
        Dim point = Function(x As Integer, z As Integer) "<CartesianPoint><Coordinate>" & x & "</Coordinate><Coordinate>0</Coordinate><Coordinate>" & z & "</Coordinate></CartesianPoint>"
        Return "<Surface id=""" & id & """ surfaceType=""" & type & """><RectangularGeometry><Width>" & width & "</Width><Height>" & height & "</Height></RectangularGeometry>" &
               "<PlanarGeometry><PolyLoop>" & point(0, 0) & point(width, 0) & point(width, height) & point(0, height) & "</PolyLoop></PlanarGeometry></Surface>"
    End Function

    ''' <summary>A model in feet: a 10 ft x 8 ft exterior wall, an interior wall and an underground slab.</summary>
    Private Shared Function Model(Optional ByVal ns As String = "http://www.gbxml.org/schema", Optional ByVal root As String = "gbXML") As String
        ' The ns and root parameters let a test change only the namespace or the root element,
        ' while the three surfaces stay in the same order.
        Return Dialogs.WriteModel("<" & root & " xmlns=""" & ns & """ lengthUnit=""Feet"" areaUnit=""SquareFeet""><Campus id=""c1"">" &
                                  Surface("wall-1", "ExteriorWall", 10, 8) & Surface("wall-2", "InteriorWall", 12, 8) & Surface("slab-1", "UndergroundSlab", 20, 10) &
                                  "</Campus></" & root & ">")
    End Function

    Private Function ChooseModel(ByVal path As String) As Global.PriroTra.PriroTra
        Dim main = Dialogs.LogIn(service, "alice", "wonderland")
        Dialogs.ChooseFile(main, path)
        Return main
    End Function

    Private Shared Function Transparencies(ByVal vrml As String) As String()
        Return Regex.Matches(vrml, "transparency ([0-9.]+)").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub ViewVrmlWritesAShapeForEachSurfaceAndOpensIt()
        Dim path = Model()
        ' Cutting the last three characters keeps the dot, so ".../model.xml" becomes
        ' ".../model.vrml", the output beside the model.
        Dim vrml = path.Substring(0, path.Length - 3) & "vrml"
        ' Using disposes in reverse order, so the main form closes before Dialogs and Opened stop.
        Using opened As New Opened, boxes As New Dialogs, main = ChooseModel(path)
            main.chkInterior.Checked = False
            main.btnVRML.PerformClick()
            Assert.Empty(boxes.Messages)
            Assert.StartsWith("#VRML V2.0 utf8", File.ReadAllText(vrml))
            ' The test expects one transparency per surface, in model order. With the interior box
            ' unchecked, the interior wall gets 1 and the others get 0.4.
            Assert.Equal({"0.4", "1", "0.4"}, Transparencies(File.ReadAllText(vrml)))
            Assert.Equal("xdg-open " & vrml, opened.First())
        End Using
    End Sub

    <Fact>
    Public Sub ViewVrmlConvertsAnotherGbXmlNamespaceAndRefusesAnotherRoot()
        Using boxes As New Dialogs
            Dim other = Model("http://www.gbxml.org/schema/0.37")
            Using main = ChooseModel(other)
                main.btnVRML.PerformClick()
            End Using
            ' For the 0.37 namespace with chkInterior left unchanged, the interior wall is
            ' expected at 0.6 rather than 1.
            Assert.Equal({"0.4", "0.6", "0.4"}, Transparencies(File.ReadAllText(other.Substring(0, other.Length - 3) & "vrml")))
            Assert.Empty(boxes.Messages)

            Dim building = Model(root:="building")
            Using main = ChooseModel(building)
                main.btnVRML.PerformClick()
            End Using
            ' Messages accumulates across both halves of the test, so this single entry also
            ' proves the first model raised no box.
            Assert.Equal({"File does not appear to be a gbXML file."}, boxes.Messages)
            Assert.False(File.Exists(building.Substring(0, building.Length - 3) & "vrml"))
        End Using
    End Sub

    <Fact>
    Public Sub SurfaceSummaryShowsEachSurfacesAreaInSquareMetres()
        Dim path = Model()
        Dim htm = path.Substring(0, path.Length - 3) & "htm"
        Using opened As New Opened, boxes As New Dialogs, main = ChooseModel(path)
            main.btnSurfaces.Visible = True
            main.btnSurfaces.PerformClick()
            Assert.Empty(boxes.Messages)
            ' 10 ft × 8 ft = 80 sq ft; 80 × 0.092903 gives 7.432 m², which is shown as 7.43.
            Assert.Matches("<td>wall-1</td>\s*<td>ExteriorWall</td>\s*<td>7.43</td>", File.ReadAllText(htm))
            Assert.Equal("xdg-open " & htm, opened.First())
        End Using
    End Sub
End Class
