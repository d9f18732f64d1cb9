Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' Shares the one UI thread of the Ui collection, so it never runs alongside the other UI tests.
''' </summary>
<Collection("Ui")>
Public Class MenuTests
    <Fact>
    Sub StartShowsTheMenuThatOpensEveryGame()
        Run(Sub()
                Dim app As New トランプゲーム.My.MyApplication()
                ' OnCreateMainForm and MainForm are non-public members of
                ' WindowsFormsApplicationBase, reached by reflection, and the startup form must be
                ' the default instance of Form1.
                GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
                Dim menu = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
                Assert.Same(Forms.Form1, menu)
                Forms.Form1.Show()
                Dim games = {"Form10", "Form11", "Form12", "Form20", "Form21", "Form22", "Form51", "Form55", "Form58", "Form65", "Form70", "Form71"}
                ' Button i must open games(i - 1), so the list keeps the menu's button order.
                For i = 1 To 12
                    Click(Forms.Form1, "Button" & i)
                    Assert.True(Application.OpenForms(games(i - 1)).Visible, games(i - 1))
                Next
            End Sub)
    End Sub
End Class
