Imports System.Globalization
Imports System.Reflection
Imports Biorhythm_Group
Imports Biorhythm_Group.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: Form1 shown, people added with its fields and add button,
''' Resl opened with its calculate button. Each test starts from new default instances, and every
''' message box is closed as it opens, its text kept in Messages.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly closer As New Timer With {.Interval = 100}

    Protected Sub New()
        MyProject.Forms.Form1 = Nothing
        MyProject.Forms.Resl = Nothing
        MyProject.Forms.Chart = Nothing
        MyProject.Forms.Form1.Show()
        AddHandler closer.Tick, Sub()
                                    For Each box In MessageBoxes()
                                        Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
    End Sub

    Private Shared Function MessageBoxes() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
    End Function

    ''' <summary>Adds a person born daysAgo days before today, as "name (yyyy/mm/dd)" in Persian.</summary>
    Protected Sub AddPerson(name As String, daysAgo As Integer)
        Dim pc As New PersianCalendar
        Dim born = Today.AddDays(-daysAgo)
        AddPerson(name, $"{pc.GetYear(born)}/{pc.GetMonth(born):00}/{pc.GetDayOfMonth(born):00}")
    End Sub

    Protected Sub AddPerson(name As String, birthDate As String)
        MyProject.Forms.Form1.TextBox1.Text = name
        MyProject.Forms.Form1.MaskedTextBox1.Text = birthDate
        MyProject.Forms.Form1.Button1.PerformClick()
    End Sub

    ''' <summary>Opens Resl from Form1, runs whenShown while it is up, then closes it.</summary>
    Protected Function OpenResl(Optional whenShown As Action(Of Resl) = Nothing) As Resl
        Dim resl = MyProject.Forms.Resl
        WhileShown(resl, Sub() MyProject.Forms.Form1.Button3.PerformClick(), Sub() whenShown?.Invoke(resl))
        Return resl
    End Function

    ''' <summary>
    ''' Runs open, which shows the modal form; whenShown runs once it is up, then the form is closed.
    ''' A failure inside is raised again once the dialog has returned.
    ''' </summary>
    Protected Shared Sub WhileShown(form As Form, open As Action, whenShown As Action)
        Dim failure As Exception = Nothing
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick, Sub()
                                       ' A message box raised while the form loads comes first.
                                       If Not form.Visible OrElse MessageBoxes().Any() Then Return
                                       watch.Stop()
                                       Try
                                           whenShown()
                                       Catch ex As Exception
                                           failure = ex
                                       End Try
                                       form.Close()
                                   End Sub
            watch.Start()
            open()
        End Using
        If failure IsNot Nothing Then Throw New Exception("Failed while the form was shown", failure)
    End Sub
End Class
