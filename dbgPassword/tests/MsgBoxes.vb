Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: closes every message box that opens during an action and returns each box's
''' caption and text. Under Mono a box is a MessageBoxForm whose text sits in msgbox_text.
''' </summary>
Module MsgBoxes

    Function During(ByVal action As Action) As List(Of String())
        Dim seen As New List(Of String())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Dim text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
                    seen.Add({form.Text, CStr(text)})
                    form.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

End Module
