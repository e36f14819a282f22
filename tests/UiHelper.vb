Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs code that opens modal dialogs, and answers each dialog from a timer so no test hangs.
''' </summary>
Friend Module UiHelper

    Private Function Field(ByVal o As Object, ByVal t As Type, ByVal name As String) As Object
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>
    ''' Runs action. A message box that opens meanwhile is answered with its button whose text is
    ''' answer (else closed), a file dialog gets fileName and is confirmed, and any other modal
    ''' form is closed. Returns, in order, each message box's text and each other form's labels.
    ''' </summary>
    Function Answering(ByVal action As Action, Optional ByVal answer As String = "OK", Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal OrElse Not f.Visible Then Continue For
                    Select Case f.GetType().Name
                        Case "MessageBoxForm"
                            seen.Add(CStr(Field(f, f.GetType(), "msgbox_text")))
                            Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                            If b IsNot Nothing Then b.PerformClick() Else f.Close()
                        Case "DialogForm"
                            Dim fd = Field(f, f.GetType(), "owner")
                            If TypeOf fd Is FileDialog AndAlso fileName IsNot Nothing Then
                                CType(Field(fd, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = fileName
                                CType(Field(fd, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                            Else
                                f.Close()
                            End If
                        Case Else
                            seen.Add(String.Join("|", f.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                            f.Close()
                    End Select
                Next
            End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Calls a form's private handler as its event would.</summary>
    Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>A new empty folder for one test.</summary>
    Function TempFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "BelbeVanTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function
End Module
