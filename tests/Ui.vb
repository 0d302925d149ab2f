Imports System.IO

''' <summary>
''' Drives the program's windows the way a user does: buttons pressed, and modal dialogs answered
''' from a timer on the UI thread.
''' </summary>
Friend Module Ui

    ''' <summary>Lets the message loop run for the given time.</summary>
    Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Pumps until the condition holds, for ten seconds at most.</summary>
    Function WaitFor(ByVal cond As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(10)
        Do Until cond()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Calls the protected On... method through which Windows Forms passes a user's action (a
    ''' click, a key, a lost focus, a timer's tick) to the component.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As Object)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Clicks the toolbar button of the main window that has this Tag, through the toolbar's own
    ''' click path (it toggles a toggle button, then raises ButtonClick), as a mouse click does.
    ''' </summary>
    Sub ClickButton(ByVal m As Main, ByVal tag As String)
        For Each b As ToolBarButton In m.ToolBar1.Buttons
            If tag.Equals(b.Tag) Then
                Raise(m.ToolBar1, "UIAPerformClick", b)
                Pump(100)
                Return
            End If
        Next
        Throw New ArgumentException(tag)
    End Sub

    ''' <summary>
    ''' Runs the answer once a visible form of type T is open: the way to press the buttons of a
    ''' modal dialog that blocks the test's own code. Disposing the timer returned withdraws an
    ''' answer that no form has taken.
    ''' </summary>
    Function Answer(Of T As Form)(ByVal act As Action(Of T), Optional ByVal title As String = Nothing) As Timer
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is T AndAlso f.Visible AndAlso (title Is Nothing OrElse f.Text = title) Then
                                         tmr.Dispose()
                                         act(DirectCast(f, T))
                                         Return
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>Shows a main window once its splash has closed by itself.</summary>
    Function ShowMain() As Main
        Dim m As New Main
        m.WindowState = FormWindowState.Normal
        m.Show()
        WaitFor(Function() m.Visible)
        Pump(300)
        Return m
    End Function

    ''' <summary>The path of a file of this name in the tests' own temp folder.</summary>
    Function TempFile(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "eview-tests")
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, name)
    End Function

    ''' <summary>Writes a picture of the given size and colour to a new file in the temp folder.</summary>
    Function MakeImage(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal col As Color) As String
        Dim file As String = TempFile(name)
        Using b As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(col)
            End Using
            b.Save(file, If(name.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Adds the files through the toolbar's Add, answering its open dialog with them typed into
    ''' the file name box.
    ''' </summary>
    Sub AddFiles(ByVal m As Main, ByVal ParamArray files() As String)
        Answer(Of Form)(Sub(f)
                            Dim box As ComboBox = Nothing
                            For Each c As Control In f.Controls
                                ' The file name box is the upper of the two plain combo boxes.
                                If c.GetType() Is GetType(ComboBox) AndAlso (box Is Nothing OrElse c.Top < box.Top) Then box = c
                            Next
                            box.Text = """" & String.Join(""" """, files) & """"
                            For Each c As Control In f.Controls
                                If TypeOf c Is Button AndAlso c.Text = "Open" Then DirectCast(c, Button).PerformClick()
                            Next
                        End Sub, "Open Images")
        ClickButton(m, "OPEN")
    End Sub

End Module
