Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real forms as a user does: answers the modal boxes that open on the way and raises
''' a control's Click as a mouse click would.
''' </summary>
Public Module Ui
    Public ReadOnly UnitFile As String = Path.Combine(Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)).FullName, "tRod.dat")
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Runs act; each modal form that opens meanwhile goes to the next handler in line or, with
    ''' none left, is closed with its first button. Returns "caption: text" of each message box.
    ''' </summary>
    Public Function Answer(act As Action, ParamArray handlers() As Action(Of Form)) As List(Of String)
        Dim said As New List(Of String), seen As New HashSet(Of Form), failed As Exception = Nothing
        Dim queue As New Queue(Of Action(Of Form))(handlers)
        Dim tick As New Timer With {.Interval = 20}
        AddHandler tick.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso o.Visible).ToList()
                    If Not seen.Add(box) Then Continue For
                    Dim text = box.GetType().GetField("msgbox_text", Hidden)
                    If text IsNot Nothing Then said.Add(box.Text & ": " & CStr(text.GetValue(box)))
                    Try
                        If queue.Count > 0 Then queue.Dequeue()(box) Else Press(box, Nothing)
                    Catch ex As Exception
                        If failed Is Nothing Then failed = ex
                        box.Close()
                    End Try
                Next
            End Sub
        tick.Start()
        Try
            act()
        Finally
            tick.Dispose()
        End Try
        If failed IsNot Nothing Then Throw New Exception("answering a box failed", failed)
        Return said
    End Function

    ''' <summary>Presses the message box button with this caption, or the first one for Nothing.</summary>
    Public Sub Press(box As Form, caption As String)
        Dim buttons As Button() = box.GetType().GetField("buttons", Hidden).GetValue(box)
        buttons.First(Function(b) b IsNot Nothing AndAlso (caption Is Nothing OrElse b.Text = caption)).PerformClick()
    End Sub

    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub
End Module

''' <summary>
''' Base of the tests: keeps the unit file as it was and closes the form a test started.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Private ReadOnly kept As String = If(File.Exists(UnitFile), File.ReadAllText(UnitFile), Nothing)
    Protected f As tRod

    ''' <summary>
    ''' Starts tRod as Sub Main does, with the unit file holding units (Nothing: no unit file).
    ''' Returns what the boxes said while it loaded.
    ''' </summary>
    Protected Function Start(units As String) As List(Of String)
        If units Is Nothing Then File.Delete(UnitFile) Else File.WriteAllText(UnitFile, units & vbCrLf)
        f = New tRod()
        Return Answer(AddressOf f.Show)
    End Function

    ''' <summary>Types load, SF and stress and presses Calculate; returns what the boxes said.</summary>
    Protected Function Size(load As String, sf As String, stress As String) As List(Of String)
        f.txtLoad.Text = load : f.txtSF.Text = sf : f.txtStress.Text = stress
        Return Answer(AddressOf f.btnCalc.PerformClick)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then Answer(AddressOf f.Close) : f.Dispose()
        If kept Is Nothing Then File.Delete(UnitFile) Else File.WriteAllText(UnitFile, kept)
    End Sub
End Class
