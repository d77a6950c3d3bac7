Imports System.Reflection

' The forms share one registry (Mono's, under $HOME) and the default instances of My.Forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Seeds the Xara stand-in's data afresh and starts the main form as My.Application does.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "zalranor-" & Guid.NewGuid().ToString("N"))
    Protected Const Pro As String = "Software\\Xara\\xtreme\\pro"
    Protected Const XaraX As String = "Software\\Xara\\xarax"
    Private oMain As Global.ZalraNor.ZalraNor

    Protected Sub New()
        SeedData()
    End Sub

    Protected Overridable Sub SeedData()
        XaraStandIn.StandIn.Seed(Folder)
    End Sub

    ''' <summary>The default instance, shown, so that its Load lists the versions.</summary>
    Protected Function Main() As Global.ZalraNor.ZalraNor
        If oMain Is Nothing Then
            oMain = Global.ZalraNor.My.MyProject.Forms.ZalraNor
            oMain.Show()
            Application.DoEvents()
        End If
        Return oMain
    End Function

    Protected Function SelectVersion(ByVal sName As String) As Global.ZalraNor.ZalraNor
        For Each oNode As TreeNode In Main().TreeView1.Nodes
            If oNode.Text = sName Then Main().TreeView1.SelectedNode = oNode
        Next
        Return Main()
    End Function

    Protected Shared Function RegValue(ByVal sKey As String, ByVal sName As String) As Object
        Using oKey As RegistryKey = Registry.CurrentUser.OpenSubKey(sKey)
            Return If(oKey Is Nothing, Nothing, oKey.GetValue(sName))
        End Using
    End Function

    ''' <summary>Raises a control's event the way Windows Forms does, e.g. Raise(cb, "OnClick", EventArgs.Empty).</summary>
    Protected Shared Sub Raise(ByVal oControl As Object, ByVal sMethod As String, ByVal oArgs As EventArgs)
        oControl.GetType().GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, New Object() {oArgs})
    End Sub

    Protected Shared ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)
    Protected Shared ReadOnly EnterKey As New KeyEventArgs(Keys.Enter)

    ''' <summary>Answers every dialog that the action shows with the given button (OK through its own button); returns how many.</summary>
    Protected Shared Function Answering(ByVal oAnswer As DialogResult, ByVal oAction As Action) As Integer
        Dim iShown As Integer = 0
        Using oTimer As New Timer With {.Interval = 50}
            AddHandler oTimer.Tick, Sub()
                                        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                            If oForm.Modal Then
                                                iShown += 1
                                                If oAnswer = DialogResult.OK AndAlso oForm.AcceptButton IsNot Nothing Then
                                                    oForm.AcceptButton.PerformClick()
                                                Else
                                                    oForm.DialogResult = oAnswer
                                                End If
                                            End If
                                        Next
                                    End Sub
            oTimer.Start()
            oAction()
        End Using
        Return iShown
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(i).Close()
        Next
        Global.ZalraNor.My.MyProject.Forms.ZalraNor = Nothing
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
    End Sub
End Class
