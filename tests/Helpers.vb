Imports System.Reflection

' One Form1 and one serial port: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Form1 as the program shows it, and answers to the modal windows it opens.</summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Private Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance
    Protected ReadOnly form As New raltalor.Form1

    Protected Sub New()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>Runs action while a timer calls answer, until answer returns True.</summary>
    Protected Shared Sub WhileModal(action As Action, answer As Func(Of Boolean))
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() If answer() Then timer.Stop()
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>Runs action, closes the message box that it shows and returns its text.</summary>
    Protected Shared Function MessageOf(action As Action) As String
        Dim text As String = Nothing
        WhileModal(action, Function()
                               For Each open As Form In Application.OpenForms
                                   If open.GetType().Name = "MessageBoxForm" Then
                                       text = CStr(open.GetType().GetField("msgbox_text", Hidden).GetValue(open))
                                       open.Close()
                                       Return True
                                   End If
                               Next
                               Return False
                           End Function)
        Return text
    End Function

    ''' <summary>Once the save dialog is up, types path into it and presses its Save button.</summary>
    Protected Shared Function SaveAs(dialog As FileDialog, path As String) As Boolean
        Dim window = CType(GetType(FileDialog).GetField("form", Hidden).GetValue(dialog), Form)
        If window Is Nothing OrElse Not window.Visible Then Return False
        CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dialog), ComboBox).Text = path
        CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dialog), Button).PerformClick()
        Return True
    End Function

    ''' <summary>Calls a control's protected On... method, as its window would.</summary>
    Protected Shared Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Hidden).Invoke(control, {e})
    End Sub
End Class
