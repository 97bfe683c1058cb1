Imports System.Reflection
Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a loaded Form1 the way the program does: Show raises Load, and the protected On...
''' methods raise the timer, key, mouse and click events that the form's handlers listen to.
''' </summary>
Friend Module Game

    Private Const Members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Function Start() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    <Extension>
    Function Field(f As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, Members).GetValue(f)
    End Function

    <Extension>
    Function Control(Of T)(f As Form1, name As String) As T
        Return CType(GetType(Form1).GetProperty(name, Members).GetValue(f), Object)
    End Function

    <Extension>
    Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Members).Invoke(target, {e})
    End Sub

    <Extension>
    Sub Tick(f As Form1, Optional count As Integer = 1)
        Dim timer = f.Control(Of Timer)("Timer1")
        For n = 1 To count
            timer.Raise("OnTick", EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Ticks until m_GameTime reaches the given value.</summary>
    <Extension>
    Sub TickTo(f As Form1, gameTime As Integer)
        Do While CInt(f.Field("m_GameTime")) < gameTime
            f.Tick()
        Loop
    End Sub

    ''' <summary>Ticks until the condition holds; fails once m_GameTime reaches the limit first.</summary>
    <Extension>
    Sub TickUntil(f As Form1, condition As Func(Of Boolean), limit As Integer, failure As String)
        Do Until condition()
            f.Tick()
            Assert.True(CInt(f.Field("m_GameTime")) < limit, failure)
        Loop
    End Sub

    <Extension>
    Sub Press(f As Form1, key As Keys)
        f.Raise("OnKeyDown", New KeyEventArgs(key))
    End Sub

    <Extension>
    Sub Release(f As Form1, key As Keys)
        f.Raise("OnKeyUp", New KeyEventArgs(key))
    End Sub

    <Extension>
    Sub ClickWindow(f As Form1)
        f.Raise("OnClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    <Extension>
    Sub MoveMouse(f As Form1, x As Integer, y As Integer)
        f.Raise("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
    End Sub

    <Extension>
    Sub Choose(f As Form1, item As String)
        f.Control(Of ToolStripMenuItem)(item).PerformClick()
    End Sub

End Module
