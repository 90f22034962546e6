' Stand-in for the CAD host (ProgId "AutoCAD.Application"); it is not the host. It holds only the
' members the program calls, keeps what it is asked to draw (layers, text styles, each entity with
' its points copied, layer and colour) and writes it as plain lines to cad_host_drawing.txt in the
' program's settings folder after each change. The last one made is the running host.

<System.Runtime.InteropServices.ProgId("AutoCAD.Application")>
Public Class cad_host
    Friend Shared running As cad_host
    Public ReadOnly ActiveDocument As cad_doc
    ''' <summary>The point GetPoint answers with, as a user's pick; else CAD_HOST_PICK ("x,y").</summary>
    Public pick() As Double
    Friend ReadOnly layers As New List(Of cad_item)
    Friend ReadOnly styles As New List(Of cad_item)
    Friend ReadOnly ents As New List(Of cad_item)
    Friend zoom As String = ""

    Public Sub New()
        ActiveDocument = New cad_doc(Me)
        running = Me
    End Sub

    Public Sub ZoomWindow(ByVal p1 As Double(), ByVal p2 As Double())
        ' The window is only recorded in the file here; the host changes the view.
        zoom = "zoom " & nums(p1) & " " & nums(p2)
        save()
    End Sub

    Friend Shared Function nums(ByVal v As Double()) As String
        Return String.Join(",", Array.ConvertAll(v, Function(d) d.ToString(Globalization.CultureInfo.InvariantCulture)))
    End Function

    Friend Sub save()
        Dim lines As New List(Of String)
        For Each l As cad_item In layers
            lines.Add("layer " & l.name & " color " & l.Color)
        Next
        For Each s As cad_item In styles
            lines.Add("textstyle " & s.name)
        Next
        For Each e As cad_item In ents
            lines.Add(e.line())
        Next
        If zoom <> "" Then lines.Add(zoom)
        IO.File.WriteAllLines(routines.napp_path.Replace("\", "/") & "cad_host_drawing.txt", lines)
    End Sub
End Class

Public Class cad_doc
    Private ReadOnly host As cad_host
    Public ReadOnly Layers, TextStyles As cad_table
    Public ReadOnly ModelSpace, PaperSpace As cad_space
    Public ReadOnly Utility As cad_util

    Friend Sub New(ByVal h As cad_host)
        host = h
        Layers = New cad_table(h, h.layers)
        TextStyles = New cad_table(h, h.styles)
        ModelSpace = New cad_space(h, "model")
        PaperSpace = New cad_space(h, "paper")
        Utility = New cad_util(h)
    End Sub
End Class

Public Class cad_table
    Private ReadOnly host As cad_host
    Private ReadOnly items As List(Of cad_item)

    Friend Sub New(ByVal h As cad_host, ByVal l As List(Of cad_item))
        host = h
        items = l
    End Sub

    ''' <summary>As the host does, a name already there gives back its item.</summary>
    Public Function Add(ByVal name As String) As cad_item
        Dim it As cad_item = items.Find(Function(i) String.Equals(i.name, name, StringComparison.OrdinalIgnoreCase))
        If it Is Nothing Then
            it = New cad_item(host, "", "")
            it.name = name
            items.Add(it)
            host.save()
        End If
        Return it
    End Function
End Class

Public Class cad_space
    Private ReadOnly host As cad_host
    Private ReadOnly space As String

    Friend Sub New(ByVal h As cad_host, ByVal s As String)
        host = h
        space = s
    End Sub

    Private Function add(ByVal kind As String, ByVal data As String) As cad_item
        Dim e As New cad_item(host, kind & " " & space, data)
        host.ents.Add(e)
        host.save()
        Return e
    End Function

    Public Function AddCircle(ByVal centre As Double(), ByVal radius As Double) As cad_item
        Return add("circle", "centre " & cad_host.nums(centre) & " radius " & cad_host.nums({radius}))
    End Function

    Public Function AddArc(ByVal centre As Double(), ByVal radius As Double, ByVal a1 As Double, ByVal a2 As Double) As cad_item
        Return add("arc", "centre " & cad_host.nums(centre) & " radius " & cad_host.nums({radius}) & " angles " & cad_host.nums({a1, a2}))
    End Function

    Public Function AddLine(ByVal p1 As Double(), ByVal p2 As Double()) As cad_item
        Return add("line", "points " & cad_host.nums(p1) & " " & cad_host.nums(p2))
    End Function

    Public Function AddLightWeightPolyline(ByVal pts As Double()) As cad_item
        Return add("lwpolyline", "points " & cad_host.nums(pts))
    End Function

    Public Function AddSpline(ByVal pts As Double(), ByVal t1 As Double(), ByVal t2 As Double()) As cad_item
        Return add("spline", "points " & cad_host.nums(pts) & " tangents " & cad_host.nums(t1) & " " & cad_host.nums(t2))
    End Function

    ''' <summary>
    ''' The type and associativity arguments are ignored here. The host uses them to set the hatch's
    ''' pattern type and whether the hatch follows its boundary.
    ''' </summary>
    Public Function AddHatch(ByVal type As Integer, ByVal pattern As String, ByVal assoc As Boolean) As cad_item
        Return add("hatch", "pattern " & pattern)
    End Function

    Public Function AddText(ByVal s As String, ByVal at As Double(), ByVal height As Double) As cad_item
        Return add("text", "at " & cad_host.nums(at) & " height " & cad_host.nums({height}) & " text " & s)
    End Function
End Class

Public Class cad_util
    Private ReadOnly host As cad_host

    Friend Sub New(ByVal h As cad_host)
        host = h
    End Sub

    ''' <summary>
    ''' The base point and prompt are ignored here. The host shows the prompt and draws a
    ''' rubber-band line from the base point.
    ''' </summary>
    Public Function GetPoint(Optional ByVal base As Object = Nothing, Optional ByVal prompt As Object = Nothing) As Object
        Dim p() As Double = host.pick
        Dim v() As String = (Environment.GetEnvironmentVariable("CAD_HOST_PICK") & ",0,0").Split(","c)
        If p Is Nothing And v(0) <> "" Then p = {Val(v(0)), Val(v(1)), Val(v(2))}
        ' With no pick given the user has pressed Esc, and the host's call fails.
        If p Is Nothing Then Throw New OperationCanceledException("The pick was cancelled.")
        Return p.Clone()
    End Function
End Class

''' <summary>
''' A layer, a text style or a drawn entity. The data text is made when it is added, so the
''' points are copied then.
''' </summary>
Public Class cad_item
    Private ReadOnly host As cad_host
    Friend name As String = ""
    Friend ReadOnly kind, data As String
    Private lay As String = "0"
    Private col As Integer = 256
    Private lt As String = ""
    Private sty As String = ""
    Private shut As Boolean
    Friend ReadOnly widths As New List(Of String)
    Friend ReadOnly bulges As New List(Of String)
    Private ReadOnly outer As New List(Of String)
    Private evaluated As Boolean

    Friend Sub New(ByVal h As cad_host, ByVal k As String, ByVal d As String)
        host = h
        kind = k
        data = d
    End Sub

    Public Property Layer As String
        Get
            Return lay
        End Get
        Set(ByVal v As String)
            lay = v
            host.save()
        End Set
    End Property

    Public Property Color As Integer
        Get
            Return col
        End Get
        Set(ByVal v As Integer)
            col = v
            host.save()
        End Set
    End Property

    Public Property Linetype As String
        Get
            Return lt
        End Get
        Set(ByVal v As String)
            lt = v
            host.save()
        End Set
    End Property

    Public Property StyleName As String
        Get
            Return sty
        End Get
        Set(ByVal v As String)
            sty = v
            host.save()
        End Set
    End Property

    Public Property Closed As Boolean
        Get
            Return shut
        End Get
        Set(ByVal v As Boolean)
            shut = v
            host.save()
        End Set
    End Property

    Public Sub SetWidth(ByVal i As Integer, ByVal w1 As Double, ByVal w2 As Double)
        widths.Add(i & ":" & cad_host.nums({w1, w2}))
    End Sub

    Public Sub SetBulge(ByVal i As Integer, ByVal b As Double)
        bulges.Add(i & ":" & cad_host.nums({b}))
    End Sub

    ''' <summary>
    ''' Empty here, whereas in the host Update redraws the entity. SetWidth and SetBulge do not
    ''' save, so their changes reach the file only with a later save.
    ''' </summary>
    Public Sub Update()
    End Sub

    ''' <summary>Keeps the kinds of the loop's entities; Evaluate marks the hatch done.</summary>
    Public Sub AppendOuterLoop(ByVal loop_ents As Object())
        For Each o As cad_item In loop_ents
            outer.Add(o.kind.Split(" "c)(0))
        Next
        host.save()
    End Sub

    ''' <summary>
    ''' Only a flag is set here; the host's Evaluate computes the hatch fill from its loops.
    ''' </summary>
    Public Sub Evaluate()
        evaluated = True
        host.save()
    End Sub

    Friend Function line() As String
        Dim s As String = kind & " layer " & lay & " color " & col & " " & data
        If lt <> "" Then s &= " linetype " & lt
        If sty <> "" Then s &= " style " & sty
        If shut Then s &= " closed"
        If widths.Count > 0 Then s &= " widths " & String.Join(" ", widths)
        If bulges.Count > 0 Then s &= " bulges " & String.Join(" ", bulges)
        If outer.Count > 0 Then s &= " loop " & String.Join(" ", outer)
        If evaluated Then s &= " evaluated"
        Return s
    End Function
End Class
