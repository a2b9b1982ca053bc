''' <summary>
''' These xUnit tests drive the currency exchanger form through its real controls. Each test
''' instance makes its own temporary folder and makes it the current directory, so a rates file
''' written there is the one the form's Load reads. Start optionally writes that file and shows the
''' form. Run performs an action while a timer closes any message box it raises and captures the
''' box's text. ConvertWithTwoRates builds on both: it loads two known rates, fills the inputs and
''' clicks Convert. Dispose closes the form and deletes the folder.
''' </summary>
Public Class FrmCurrencyExchangerTests
    Implements IDisposable

    ''' <summary>
    ''' A random name gives each test instance a separate folder, so rates files from different
    ''' tests never mix.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly Frm As New FrmCurrencyExchanger()

    Public Sub New()
        IO.Directory.CreateDirectory(Folder)
        ' The relative file name written by Start resolves against this directory.
        IO.Directory.SetCurrentDirectory(Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Frm.Dispose()
        ' The recursive delete also removes any rates file written into the folder.
        IO.Directory.Delete(Folder, True)
    End Sub

    Private Function Ctl(Of T As Control)(name As String) As T
        ' This looks the control up among the form's direct children by its Name.
        Return CType(Frm.Controls(name), T)
    End Function

    ' Writes the given lines, if any, as the rates file, then shows the form so that its Load reads it.
    Private Function Start(ParamArray lines() As String) As String
        ' With no lines, no file is written, so the form loads with the file missing. Otherwise
        ' every line, including the last, ends in CRLF.
        If lines.Length > 0 Then IO.File.WriteAllText("CurrencyExchangeRates.txt", String.Join(vbCrLf, lines) & vbCrLf)
        Return Run(AddressOf Frm.Show)
    End Function

    ' Runs the action, closing any message box that it opens; returns that box's text, or Nothing.
    Private Function Run(action As Action) As String
        Dim text As String = Nothing
        ' A message box blocks action() in its modal loop. This WinForms timer still ticks on the
        ' UI thread during that loop, so it can close the box and let action() return.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' ToArray takes a snapshot, because closing a form changes OpenForms during the
                ' loop. Every open form other than Frm counts as a message box.
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Frm).ToArray()
                    ' The text comes from the box's non-public instance field msgbox_text.
                    text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                    box.Close()
                Next
            End Sub
        closer.Start()
        Try
            action()
        Finally
            ' Disposing stops the timer, so it cannot close forms after the action ends.
            closer.Dispose()
        End Try
        Return text
    End Function

    Private Sub StartWithTwoRates()
        ' Null means Load raised no message box.
        Assert.Null(Start("Aland,Crown,AAA,2", "Bland,Mark,BBB,5"))
    End Sub

    ' Enters the amount and both choices, then clicks Convert; returns its message box's text, or Nothing.
    Private Function ConvertWithTwoRates(amount As String, fromIndex As Integer, toIndex As Integer) As String
        StartWithTwoRates()
        Ctl(Of TextBox)("txtFrom").Text = amount
        Ctl(Of ComboBox)("cboFrom").SelectedIndex = fromIndex
        Ctl(Of ComboBox)("cboTo").SelectedIndex = toIndex
        Return Run(AddressOf Ctl(Of Button)("btnConvert").PerformClick)
    End Function

    <Fact>
    Public Sub StartFillsBothListsFromTheRatesFile()
        StartWithTwoRates()
        Assert.Equal("Currency Exchanger", Frm.Text)
        Dim expected = {"AAA: Aland Crown", "BBB: Bland Mark"}
        Assert.Equal(expected, Ctl(Of ComboBox)("cboFrom").Items.Cast(Of String)())
        Assert.Equal(expected, Ctl(Of ComboBox)("cboTo").Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub StartWithoutRatesFileWarnsAndConvertFindsNoCurrency()
        Assert.Equal("Problem Reading file CurrencyExchangerates.txt; it should be in same place as the program executable.", Start())
        Assert.Empty(Ctl(Of ComboBox)("cboFrom").Items)
        Assert.Empty(Ctl(Of ComboBox)("cboTo").Items)
        Ctl(Of TextBox)("txtFrom").Text = "10"
        Assert.Equal("Please select a type of currency you are converting from.", Run(AddressOf Ctl(Of Button)("btnConvert").PerformClick))
    End Sub

    <Fact>
    Public Sub ShippedRatesFileFillsBothLists()
        ' Here the file beside the test binaries is read instead. Dispose still deletes only the
        ' temporary folder.
        IO.Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Dim count = IO.File.ReadAllLines("CurrencyExchangeRates.txt").Length
        Assert.Null(Start())
        ' The file must have at least two lines, and each line must become one item in each list.
        Assert.True(count > 1)
        Assert.Equal(count, Ctl(Of ComboBox)("cboFrom").Items.Count)
        Assert.Equal(count, Ctl(Of ComboBox)("cboTo").Items.Count)
    End Sub

    <Fact>
    Public Sub ConvertGoesThroughBothRates()
        ' 10 AAA at rate 2 is 10 / 2 = 5, and at BBB's rate 5 that gives 5 * 5 = 25.
        Assert.Null(ConvertWithTwoRates("10", 0, 1))
        Assert.Equal("25", Ctl(Of TextBox)("txtTo").Text)
    End Sub

    <Theory>
    <InlineData("ten", 0, 1, "Please enter a number for the amount. (e.g. 1000)")>
    <InlineData("-1", 0, 1, "Please enter a positive number.")>
    <InlineData("10", -1, 1, "Please select a type of currency you are converting from.")>
    <InlineData("10", 0, -1, "Please select a type of currency you are converting to.")>
    Public Sub ConvertRefusesBadInputWithItsMessage(amount As String, fromIndex As Integer, toIndex As Integer, message As String)
        Assert.Equal(message, ConvertWithTwoRates(amount, fromIndex, toIndex))
        Assert.Equal("", Ctl(Of TextBox)("txtTo").Text)
    End Sub

    <Fact>
    Public Sub ChangingAnyInputClearsTheResult()
        StartWithTwoRates()
        Dim changes As Action() = {
            Sub() Ctl(Of TextBox)("txtFrom").Text = "11",
            Sub() Ctl(Of ComboBox)("cboFrom").SelectedIndex = 1,
            Sub() Ctl(Of ComboBox)("cboTo").SelectedIndex = 0}
        For Each change In changes
            ' The result is refilled before each change, so each change is shown to clear it on
            ' its own.
            Ctl(Of TextBox)("txtTo").Text = "25"
            change()
            Assert.Equal("", Ctl(Of TextBox)("txtTo").Text)
        Next
    End Sub
End Class
