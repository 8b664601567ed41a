Imports System.Reflection
Imports System.Resources
Imports _18F45K22

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user does: the form is created and shown as the My application shows its main
''' form, and input reaches the controls through their own event methods and window messages.
''' </summary>
Public Module FormDriver

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public Function OpenForm() As Form1
        Dim form As New Form1()
        form.Show()
        Pump(300)
        Return form
    End Function

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>Pumps the form's messages until the condition holds; False after the timeout.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        While Not condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function

    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Public Function Field(ByVal form As Form1, ByVal name As String) As Object
        Return GetType(Form1).GetField(name, Hidden).GetValue(form)
    End Function

    Public Function Member(ByVal form As Form1, ByVal name As String) As Object
        Return GetType(Form1).GetProperty(name, Hidden).GetValue(form)
    End Function

    ''' <summary>Raises one of the control's own events, such as "OnMouseEnter" or "OnClick".</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, Hidden).Invoke(target, {e})
    End Sub

    Public Sub Click(ByVal target As Control)
        Raise(target, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>One key stroke: key down, the character it types, key up.</summary>
    Public Sub Press(ByVal box As TextBox, ByVal key As Keys)
        Send(box, &H100, key)
        Send(box, &H102, AscW(Char.ToUpper(ChrW(key))))
        Send(box, &H101, key)
    End Sub

    Private Sub Send(ByVal target As Control, ByVal msg As Integer, ByVal wParam As Integer)
        Dim m As Message = Message.Create(target.Handle, msg, New IntPtr(wParam), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", Hidden).Invoke(target, {m})
    End Sub

    ''' <summary>The colour of the named image of the program's resources (each placeholder is one colour).</summary>
    Public Function Art(ByVal name As String) As Color
        Dim manager As New ResourceManager("_18F45K22.Resources", GetType(Form1).Assembly)
        Return DirectCast(manager.GetObject(name), Bitmap).GetPixel(0, 0)
    End Function

    Public Function Shade(ByVal image As Image) As Color
        Return DirectCast(image, Bitmap).GetPixel(0, 0)
    End Function

End Module
