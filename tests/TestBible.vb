Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins frmBible to a reader as the program does, on the tests' own small translation
''' (Genesis: chapters of 3 and 4 verses; Exodus: one chapter of 2; Leviticus: one of 1).
''' </summary>
Friend Module TestBible

    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly BibleFolder As String = System.IO.Path.Combine(Folder, "Bible")
    ' The settings' program name as eWord's own code gives it: under Mono, Application.ProductName
    ' names the calling assembly's product when there is no entry assembly, as in the test host.
    Public ReadOnly Product As String = GetType(frmBible).Assembly.GetName().Name

    Public Function NewBibleForm() As frmBible
        Dim form As New frmBible
        form.Bible = New BibleReader(BibleFolder)
        form.setupLists()
        form.DisplayVerse(1, 1, 1)
        Return form
    End Function

    ' Raises a control's event as a user's click or key does, through the handler the designer
    ' wires (PerformClick does nothing on a form that is not shown).
    Public Sub Raise(ByVal control As Control, ByVal onEvent As String, ByVal args As EventArgs)
        control.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {args})
    End Sub

    Public Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ' Answers the next dialog that opens: answer runs on it once it shows.
    Public Sub WhenShown(ByVal answer As Action(Of Form))
        Dim before As New List(Of Form)
        For Each f As Form In Application.OpenForms
            before.Add(f)
        Next
        Dim watch As New Timer With {.Interval = 200}
        AddHandler watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If Not before.Contains(f) AndAlso f.Visible Then
                                           watch.Stop()
                                           answer(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        watch.Start()
    End Sub

    ' The first control of type T on a form, searched through its containers.
    Public Function Find(Of T As Control)(ByVal parent As Control, Optional ByVal text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return CType(c, T)
            Dim inner As T = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

End Module
