Option Explicit On 
Option Strict On

Public Class Form1

    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub AddOutline(ByVal Face As System.Drawing.Region)
        ' Add outer outline region.
        Dim OutlinePath As New System.Drawing.Drawing2D.GraphicsPath
        OutlinePath.AddEllipse(5, 90, 195, 230)
        Dim OuterRegion As New System.Drawing.Region(OutlinePath)
        ' Add inner outline region.
        OutlinePath = New System.Drawing.Drawing2D.GraphicsPath
        OutlinePath.AddEllipse(10, 95, 185, 220)
        Dim InnerRegion As New System.Drawing.Region(OutlinePath)

        ' Create the exclusive union of both regions.
        ' Xor changes OuterRegion in place, leaving a ring 5 pixels thick, e.g. outer x 5 to
        ' 200, inner x 10 to 195.
        OuterRegion.Xor(InnerRegion)

        ' Limit the existing region to the exclusive union.
        Face.Intersect(OuterRegion)
    End Sub

    Private Sub AddEyes(ByVal Face As System.Drawing.Region)
        ' Add left eye.
        Dim LeftEyePath As New System.Drawing.Drawing2D.GraphicsPath
        LeftEyePath.AddEllipse(10, 100, 85, 40)
        Dim LeftEyeRegion As New System.Drawing.Region(LeftEyePath)
        ' Add right eye.
        Dim RightEyePath As New System.Drawing.Drawing2D.GraphicsPath
        RightEyePath.AddEllipse(105, 100, 85, 40)
        Dim RightEyeRegion As New System.Drawing.Region(RightEyePath)

        ' Include regions in existing region.
        Face.Union(LeftEyeRegion)
        Face.Union(RightEyeRegion)
    End Sub

    Private Sub AddNose(ByVal Face As System.Drawing.Region)
        ' Create triangle for nose.
        Dim Points(2) As System.Drawing.PointF
        Points(0).X = 100
        Points(0).Y = 120
        Points(1).X = 80
        Points(1).Y = 180
        Points(2).X = 120
        Points(2).Y = 180

        ' Create nose region.
        Dim NosePath As New System.Drawing.Drawing2D.GraphicsPath
        NosePath.AddPolygon(Points)
        Dim NoseRegion As New System.Drawing.Region(NosePath)

        ' Include nose region in existing region.
        Face.Union(NoseRegion)
    End Sub

    Private Sub AddLips(ByVal Face As System.Drawing.Region)
        ' Create lips region.
        Dim LipPath As New System.Drawing.Drawing2D.GraphicsPath
        ' A sweep of 0 to 180 degrees draws the lower half of the ellipse, and the region closes
        ' it into a filled half oval.
        LipPath.AddArc(50, 250, 100, 50, 0, 180)
        LipPath.CloseFigure()
        Dim LipRegion As New System.Drawing.Region(LipPath)

        ' Include lips in existing region.
        Face.Union(LipRegion)
    End Sub

    Private Sub DrawFace()
        ' Create a region that covers everything.
        Dim FaceRegion As New System.Drawing.Region

        ' Add face components to the region.
        AddOutline(FaceRegion)
        ' The face region starts out covering everything, so the outline's Intersect must run
        ' first; unions made before it would be clipped to the ring.
        AddEyes(FaceRegion)
        AddNose(FaceRegion)
        AddLips(FaceRegion)

        ' Set form's region to the FaceRegion. 
        Me.Region = FaceRegion
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only pixels inside the region are shown, so this colour fills the face.
        Me.BackColor = System.Drawing.Color.Salmon
        Me.DrawFace()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The shape starts at y = 90, so the window's title bar is cut away and this menu item
        ' closes the application.
        System.Windows.Forms.Application.Exit()
    End Sub

End Class
