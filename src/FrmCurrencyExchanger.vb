Public Class FrmCurrencyExchanger
    ''' <summary>
    ''' Parallel arrays: index i in each holds one field of line i of the rates file.
    ''' </summary>
    Private Country(), Money(), Symbol() As String
    Private Exchange() As Double

    ''' <summary>
    ''' The result is cleared so a stale conversion never shows beside changed input.
    ''' </summary>
    Private Sub txtFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFrom.TextChanged
        txtTo.Clear()
    End Sub

    Private Sub cboFrom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFrom.SelectedIndexChanged
        txtTo.Clear()
    End Sub

    Private Sub cboTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTo.SelectedIndexChanged
        txtTo.Clear()
    End Sub


    Private Sub FrmCurrencyExchanger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim Output As String
        Dim CurrencyInfo() As String
        Dim i As Integer
        Dim CurrentLine() As String
        Dim FileReader As System.IO.StreamReader

        Try ' Opens the CurrencyExchangeRates.txt file or gives error message ';it should be in same directory as program executable
            FileReader = New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory & "\CurrencyExchangeRates.txt")
        Catch
            MsgBox("Problem Reading file CurrencyExchangerates.txt; it should be in same place as the program executable.")
            ' The lists stay empty when the file cannot be opened, and an empty Symbol lets Convert ask for a currency.
            ReDim Symbol(-1)
            Exit Sub
        End Try

        Output = FileReader.ReadToEnd() ' grab full contents of CurrencyExchangeRates.txt 
        FileReader.Close()  ' close the file
        ' Trimming drops the final line break, so the split yields no empty last line. An empty
        ' file still gives one empty line.
        Output = Output.Trim() ' Remove leading and trailing blanks or spaces

        CurrencyInfo = Output.Split(ControlChars.Cr) ' Creates array CurrencyInfo, splitting Output wherever there is a carriage return

        ' Create arrays to hold each data item in each line of CurrencyExchangeRates.txt
        ReDim Country(CurrencyInfo.GetUpperBound(0)) ' GetUpperBound(0) = index of the last line in the file
        ReDim Money(CurrencyInfo.GetUpperBound(0))
        ReDim Symbol(CurrencyInfo.GetUpperBound(0))
        ReDim Exchange(CurrencyInfo.GetUpperBound(0))


        For i = 0 To CurrencyInfo.GetUpperBound(0) ' Split each country data line into its four parts (Country, Money, Symbol, Exchange) and populate combo box lists
            ' This Trim also removes the line feed left at the start of each line by splitting on
            ' Cr alone. Without it, Country would begin with a line feed.
            CurrencyInfo(i) = CurrencyInfo(i).Trim ' removes leading and trailing blanks or spaces
            ' Each line needs at least four comma fields or the indexing below throws; extra
            ' fields are ignored.
            CurrentLine = CurrencyInfo(i).Split(","c) ' split each line into 4 elements in array CurrentLine

            ' populate the 4 arrays based on data in that line
            Country(i) = CurrentLine(0)
            Money(i) = CurrentLine(1)
            Symbol(i) = CurrentLine(2)
            Exchange(i) = CDbl(CurrentLine(3))

            ' Item text must start with Symbol followed by ":", because btnConvert_Click matches
            ' that prefix against Symbol.
            cboTo.Items.Add(Symbol(i) & ": " & Country(i) & " " & Money(i))
            cboFrom.Items.Add(Symbol(i) & ": " & Country(i) & " " & Money(i))
        Next

    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        Dim FromAmount, ToAmount As Double
        Dim FromCurrency, ToCurrency As Integer
        Dim CurrencyFromSelection(), CurrencyToSelection() As String

        ' Ensure user enters an amount in txtFrom that is a positive number
        If Not IsNumeric(txtFrom.Text) Then ' is the data entered in txtFrom a number?
            MsgBox("Please enter a number for the amount. (e.g. 1000)")
            txtFrom.Clear()
            txtFrom.Focus()
            Exit Sub
        Else
            FromAmount = CDbl(txtFrom.Text)
            ' Zero passes this check.
            If FromAmount < 0 Then ' if it is a number, is it positive? 
                MsgBox("Please enter a positive number.")
                txtFrom.Clear()
                txtFrom.Focus()
                Exit Sub
            End If
        End If

        ' Get index of selected currency in Symbol array in order to access Exchange rate array
        ' ex: If "USD: United States Dollar" selected in "From" currency:
        ' ex:  a) Extract "USD" from combo box
        ' ex:  b) Find index of "USD" along Symbol 
        ' ex:  c) Use Exchange(index of "USD") to get exchange rate for US dollars 

        CurrencyFromSelection = cboFrom.Text.Split(":"c) ' CurrencyFromSelection(0) = Country symbol
        ' IndexOf returns the first match, so a duplicate symbol always uses the earlier rate.
        FromCurrency = Array.IndexOf(Symbol, CurrencyFromSelection(0))

        If FromCurrency = -1 Then ' does Country(x) exist for country selected from combo box?
            MsgBox("Please select a type of currency you are converting from.")
            cboFrom.Focus()
            Exit Sub
        End If

        ' Repeat above process on "To" amount return 
        CurrencyToSelection = cboTo.Text.Split(":"c) ' CurrencyToSelection(0) = Country symbol
        ToCurrency = Array.IndexOf(Symbol, CurrencyToSelection(0))

        If ToCurrency = -1 Then ' does Country(x) exist for country selected from combo box?
            MsgBox("Please select a type of currency you are converting to.")
            cboTo.Focus()
            Exit Sub
        End If

        ' Use exchange rate to convert from currency amount to selected to currency amount
        ToAmount = (FromAmount / Exchange(FromCurrency)) * Exchange(ToCurrency)

        ' Rates share one base. With From rate 2, To rate 5 and amount 10, ToAmount is 10 / 2 * 5
        ' = 25. A zero From rate gives Infinity or NaN, not an error.
        txtTo.Text = CStr(ToAmount)
    End Sub
End Class
