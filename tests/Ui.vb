Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

Friend Module Variants
    Public Const Jeti As String = "JLog2.6 JIVE JETI-EX /pw"
End Module

''' <summary>
''' Starts the program's form as the README does and drives it as a user would. While an action
''' runs, a timer answers every box the form opens: a message box with OK (or Yes), a file dialog
''' with the name in FileName, any other form through OnForm.
''' </summary>
Friend Class Ui
    Implements IDisposable

    Public ReadOnly Form As JLCII
    Public ReadOnly Boxes As New List(Of String)
    Public FileName As String
    Public OnForm As Action(Of Form)
    Private WithEvents Answer As New Timer With {.Interval = 30}
    Private Pressed As Boolean

    Sub New()
        Form = New JLCII()
        Run(Sub() Form.Show())
    End Sub

    Sub Run(action As Action)
        Pressed = False
        Answer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            Answer.Stop()
        End Try
    End Sub

    Sub Pick(box As ComboBox, item As String)
        Run(Sub() box.Text = item)
    End Sub

    Sub Click(b As Button)
        Run(Sub() b.PerformClick())
    End Sub

    ''' <summary>Raises a mouse event on a control as the pointer would: "Click", "MouseHover" or "MouseUp".</summary>
    Sub Mouse(c As Control, name As String)
        Dim args As EventArgs = If(name = "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0), EventArgs.Empty)
        Run(Sub() GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args}))
    End Sub

    ''' <summary>Field n of the line preview.</summary>
    Function F(n As Integer) As String
        Return Form.line.Text.Split(","c)(n)
    End Function

    ''' <summary>count fields of the line preview from field first on.</summary>
    Function F(first As Integer, count As Integer) As String()
        Return Form.line.Text.Split(","c).Skip(first).Take(count).ToArray()
    End Function

    ''' <summary>Saves through the Save button and the save dialog, and returns the file's text.</summary>
    Function Save() As String
        FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Click(Form.Generate)
        Dim text As String = File.ReadAllText(FileName)
        File.Delete(FileName)
        Return text
    End Function

    ''' <summary>Loads text through the Load button and the open dialog.</summary>
    Sub Load(text As String)
        FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(FileName, text)
        Click(Form.ReadFile)
        File.Delete(FileName)
    End Sub

    ''' <summary>Clicks b and gives the file dialog a file that another stream holds locked.</summary>
    Sub ClickLocked(b As Button)
        FileName = Path.GetTempFileName()
        Using locked As New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.None)
            Click(b)
        End Using
        File.Delete(FileName)
    End Sub

    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f Is Form OrElse Not f.Visible Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Boxes.Add(CStr(f.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim buttons = f.Controls.OfType(Of Button)()
                    Dim ok = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes" OrElse b.Text = "OK")
                    If ok Is Nothing Then ok = buttons.First()
                    ok.PerformClick()
                Case "DialogForm"
                    Dim dialog As Object = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                    Dim t As Type = GetType(FileDialog)
                    If FileName Is Nothing Then
                        CType(t.GetField("cancelButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
                    ElseIf Not Pressed Then
                        CType(t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = FileName
                        ' Pressed once, after this tick returns, so a box it opens (overwrite?) is answered by the next tick.
                        Pressed = True
                        f.BeginInvoke(New MethodInvoker(AddressOf CType(t.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick))
                    End If
                Case Else
                    If OnForm IsNot Nothing Then OnForm(f)
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Dispose()
        Form.Close()
        Form.Dispose()
    End Sub
End Class
