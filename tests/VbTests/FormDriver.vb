''' <summary>
''' Drives Form1 as a user does: shows it, types into its text boxes, selects a tab before
''' clicking one of its buttons, and closes the message box that a click shows.
''' </summary>
Public Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As New Form1()

    Public Sub New()
        Form.Show()
    End Sub

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Type(ByVal textBox As String, ByVal text As String)
        Find(Of TextBox)(textBox).Text = text
    End Sub

    Public Sub Choose(ByVal comboBox As String, ByVal index As Integer)
        Find(Of ComboBox)(comboBox).SelectedIndex = index
    End Sub

    Public Sub Click(ByVal tabPage As String, ByVal button As String)
        Find(Of TabControl)("tabControl1").SelectedTab = Find(Of TabPage)(tabPage)
        Find(Of Button)(button).PerformClick()
    End Sub

    ''' <summary>Clicks, and returns the title of the message box the click showed, or Nothing.</summary>
    Public Function ClickForBox(ByVal tabPage As String, ByVal button As String) As String
        Dim title As String = Nothing
        Dim timer As New Timer()
        timer.Interval = 50
        AddHandler timer.Tick,
            Sub()
                For Each shown As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                    If Not TypeOf shown Is Form1 Then
                        title = shown.Text
                        shown.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Click(tabPage, button)
        timer.Dispose()
        Return title
    End Function

    Public Sub Initialize(ByVal slot As Integer)
        Choose("cbbSlot", slot - 1)
        Click("tabPage1", "button1")
    End Sub

    Public Function Cell(ByVal listView As String, ByVal row As Integer, ByVal column As Integer) As String
        Return Find(Of ListView)(listView).Items(row).SubItems(column).Text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub
End Class
