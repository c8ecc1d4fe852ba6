' A dialog that builds one filter condition on a single column from up to three operator/value
' pairs and passes it to MMain.scanlistpar when OK is pressed. Picking a column sets the quote
' delimiter and table prefix and turns the second and third conditions on or off. OK checks each
' value through valorefiltro, then nests the conditions left to right in parentheses; Cancel
' closes without writing anything.
Imports System.Globalization

Public Class f_filtris
''' <summary>
''' Holds "'" for text columns and "" for numeric ones; it is set only by
''' lista1_SelectedIndexChanged.
''' </summary>
Dim delim1 As String
Dim tabella1 As String
Dim strfiltris As String

    Private Sub f_filtris_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        strfiltris = ""
        'carica lista
        lista1.Items.Add("Tipo")
        lista1.Items.Add("Paniere")
        lista1.Items.Add("Nome")
        lista1.Items.Add("Valore")
        lista1.Items.Add("Differenza%")
        lista1.Items.Add("Diff%5gg")
        lista1.Items.Add("Volume")
        lista1.Items.Add("Diff%Vol")
        lista1.Items.Add("Indicatore")
        ' Setting the index fires lista1_SelectedIndexChanged, so delim1 and tabella1 are filled
        ' before OK can be pressed.
        lista1.SelectedIndex = 0
      
        tip2.Items.Add("Or")
        tip2.Items.Add("And")
        tip2.SelectedIndex = 1

        tip3.Items.Add("Or")
        tip3.Items.Add("And")
        tip3.SelectedIndex = 1

        ope1.Items.Add("=")
        ope1.Items.Add(">=")
        ope1.Items.Add("<=")
        ope1.Items.Add(">")
        ope1.Items.Add("<")
        ope1.SelectedIndex = 0

        ope2.Items.Add("=")
        ope2.Items.Add(">=")
        ope2.Items.Add("<=")
        ope2.Items.Add(">")
        ope2.Items.Add("<")
        ope2.SelectedIndex = 0

        ope3.Items.Add("=")
        ope3.Items.Add(">=")
        ope3.Items.Add("<=")
        ope3.Items.Add(">")
        ope3.Items.Add("<")
        ope3.SelectedIndex = 0
    End Sub
    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        'testo1,  non deve essere vuoto!

        If Trim(text1.Text) <> "" Then

            ' If text1 is blank, strfiltris keeps the "" set at load, so an empty filter is
            ' written to MMain.scanlistpar.
            Dim valore1 As String = valorefiltro(Trim(text1.Text))
            Dim valore2 As String = ""
            Dim valore3 As String = ""
            If text2.Enabled AndAlso Trim(text2.Text) <> "" Then
                valore2 = valorefiltro(Trim(text2.Text))
            End If
            If text3.Enabled AndAlso Trim(text3.Text) <> "" Then
                valore3 = valorefiltro(Trim(text3.Text))
            End If
            ' Disabled or blank extra boxes give "", while only a failed numeric parse gives
            ' Nothing.
            If valore1 Is Nothing OrElse valore2 Is Nothing OrElse valore3 Is Nothing Then
                MsgBox("Valore non valido per la colonna selezionata.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            'operatore 1 e testo 1
            strfiltris = tabella1 & lista1.Text & ope1.Text & valore1
            '... quindi operatore 2 e testo 2
            If valore2 <> "" Then
                ' Conditions join left to right, each step wrapped in parentheses, e.g. (Titoli.Nome='A' Or
                ' Titoli.Nome='B').
                strfiltris = "(" & strfiltris & " " & tip2.Text & " " & tabella1 & lista1.Text & ope2.Text & valore2 & ")"
            End If
            '... quindi operatore 3 e testo 3
            If valore3 <> "" Then
                ' With three values the result nests again, e.g. ((Titoli.Nome='A' Or
                ' Titoli.Nome='B') And Titoli.Nome='C').
                strfiltris = "(" & strfiltris & " " & tip3.Text & " " & tabella1 & lista1.Text & ope3.Text & valore3 & ")"
            End If

        End If
        'passiamo le variabili alle variabili pubbliche della maschera di MMain
        MMain.scanlistpar = strfiltris

        'chiudiamo!
        Me.Close()

    End Sub
    ''' <summary>
    ''' Numeric columns are parsed with the invariant culture, so "1.5" becomes 1.5 and "1e3"
    ''' becomes 1000, while "1,5" fails and returns Nothing. Text values double any quote, so O'Neil
    ''' becomes 'O''Neil'.
    ''' </summary>
    Private Function valorefiltro(ByVal testo As String) As String
        Dim numero As Double
        If delim1 = "" Then
            If Not Double.TryParse(testo, NumberStyles.Float, CultureInfo.InvariantCulture, numero) Then Return Nothing
            Return numero.ToString("R", CultureInfo.InvariantCulture)
        End If
        Return delim1 & Replace(testo, "'", "''") & delim1
    End Function
    Private Sub lista1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista1.SelectedIndexChanged
        'setta alcune proprietà della form al variare della combo
        If lista1.SelectedIndex < 3 Then
            delim1 = "'"
            tabella1 = "Titoli."
            tip2.Enabled = True
            tip3.Enabled = True
            ope2.Enabled = True
            ope3.Enabled = True
            text2.Enabled = True
            text3.Enabled = True
        Else
            delim1 = ""
            tabella1 = "Valori."
            tip2.Enabled = False
            tip3.Enabled = False
            ope2.Enabled = False
            ope3.Enabled = False
            text2.Enabled = False
            text3.Enabled = False
        End If
    End Sub


End Class
