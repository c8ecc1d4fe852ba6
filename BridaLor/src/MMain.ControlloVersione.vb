' Checks the program's registration and trial state at start-up by comparing the user fields and
' dates in the first TradingSystems row with encoded copies kept in the application settings Set1,
' Set2 and Set3. VerFormat1 drives the check: VerForm2 tests the stored code against user plus
' company, and IncrS followed by CheckCh produces every value written to or compared with the
' three settings. When the two stores disagree, or the trial period has ended, the row with RN=3
' and the settings are both overwritten with the not-registered values, connections are closed and
' the process ends. ValDate writes a date-derived encoded string to a config file under path_db.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System
Imports Ionic.Zip

Partial Module MMain


  'Controllo Versione Programma
  Public Sub VerFormat1()
    'Salva in una variabile temporanea la Data di Scadenza
    Dim myda_tmp As New OleDb.OleDbDataAdapter
    Dim mycm_tmp As OleDb.OleDbCommand
    Dim dsA As DataSet
    Dim rdo As DataRow
    ' Both dates start as today and nn as zero, so these are the values used when TradingSystems
    ' returns no rows.
    Dim Dt1 As Object = Today
    Dim Dt2 As Object = Today
    Dim nn As Long

    'Legge Mercato, Portafoglio, Utente
    mycm_tmp = New OleDb.OleDbCommand
    With mycm_tmp
      .Connection = DBConnessione
      .CommandType = CommandType.Text
      .CommandText = "SELECT Titolo, Portafoglio, Mercato FROM TradingSystems "
    End With
    myda_tmp.SelectCommand() = mycm_tmp
    dsA = New DataSet
    myda_tmp.Fill(dsA)
    ' Only the first row is read (Exit For); with an empty table, utente, azienda and codice keep
    ' their earlier module values.
    If dsA.Tables(0).Rows.Count > 0 Then
      For Each rdo In dsA.Tables(0).Rows
        utente = Trim(ChkDBNull(rdo.Item("Titolo")))
        azienda = Trim(ChkDBNull(rdo.Item("Portafoglio")))
        codice = Trim(ChkDBNull(rdo.Item("Mercato")))
        Exit For
      Next
    End If
    dsA = Nothing
    myda_tmp = Nothing
    mycm_tmp = Nothing

    'Salva in una variabile i dati dell'utente nella sessione di lavoro corrente
    Dim utentevar As String = utente
    Dim aziendavar As String = azienda
    Dim codicevar As String = codice

    'Controlla se l'utente nella sessione di lavoro corrente ha la licenza completa
    If VerForm2(utente, azienda, codice) Then

      'Valutatore Abilitato (Licenza Parziale) Controlla modifica della Data di Installazione
      Dim MyImp As String = GetSetting(My.Application.Info.Title, "Settings", "Set1", "Set1")
      Dim Constr As String = GetSetting(My.Application.Info.Title, "Settings", "Set2", "Set2")
      ' Set1 must equal the encoded user plus company and Set2 the encoded code; otherwise the row
      ' is wiped and the program ends even though the code itself was valid.
      If MyImp <> CheckCh(IncrS(utente + azienda)) Or Constr <> CheckCh(IncrS(codice)) Then
        utente = NOTREG1
        azienda = NOTREG2
        codice = NOTREG1
        utentevar = NOTREG1
        aziendavar = NOTREG2
        codicevar = NOTREG1
        PGLABEL = NOTREG1 + " " + NOTREG2

        'Azzera i dati utente
        mycm_tmp = New OleDb.OleDbCommand
        With mycm_tmp
          .Connection = DBConnessione
          .CommandType = CommandType.Text
          .CommandText = "UPDATE TradingSystems SET Titolo='" + CheckBlank(Trim(utente)) + "', Portafoglio='" + CheckBlank(Trim(azienda)) + "', Mercato='" + CheckBlank(Trim(codice)) + "' WHERE RN=3"
          .ExecuteNonQuery()
        End With
        mycm_tmp = Nothing

        SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(utentevar + aziendavar)))
        SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(codicevar)))

        ' End stops the application at once, so nothing after this line runs for this case.
        CloseAllConn()
        End
      End If
      PGLABEL = PROGRAM + "  Ver. " + VER + "  -  " + utente + "  [" + azienda + "]"
    Else
      ' An unmatched code resets and saves the not-registered identity but does not stop;
      ' execution continues, and utente = NOTREG1 then sends it down the trial path below.
      utente = NOTREG1
      azienda = NOTREG2
      codice = NOTREG1
      utentevar = NOTREG1
      aziendavar = NOTREG2
      codicevar = NOTREG1
      PGLABEL = NOTREG1 + " " + NOTREG2

      'Azzera i dati utente
      mycm_tmp = New OleDb.OleDbCommand
      With mycm_tmp
        .Connection = DBConnessione
        .CommandType = CommandType.Text
        .CommandText = "UPDATE TradingSystems SET Titolo='" + CheckBlank(Trim(utente)) + "', Portafoglio='" + CheckBlank(Trim(azienda)) + "', Mercato='" + CheckBlank(Trim(codice)) + "' WHERE RN=3"
        .ExecuteNonQuery()
      End With
      mycm_tmp = Nothing

      SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(utentevar + aziendavar)))
      SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(codicevar)))

    End If


    'Controlla GG Scadenza Utente Modalita TRIAL
    Dim myImp3 As String
    mycm_tmp = New OleDb.OleDbCommand
    With mycm_tmp
      .Connection = DBConnessione
      .CommandType = CommandType.Text
      .CommandText = "SELECT DataSegnalePrim, DataSegnaleSec, TipoSegnale FROM TradingSystems "
    End With
    myda_tmp = New OleDb.OleDbDataAdapter
    myda_tmp.SelectCommand() = mycm_tmp
    dsA = New DataSet
    myda_tmp.Fill(dsA)
    If dsA.Tables(0).Rows.Count > 0 Then
      For Each rdo In dsA.Tables(0).Rows
        Dt1 = rdo.Item("DataSegnalePrim")
        Dt2 = rdo.Item("DataSegnaleSec")
        nn = rdo.Item("TipoSegnale")
        Exit For
      Next
    End If
    dsA = Nothing
    myda_tmp = Nothing
    mycm_tmp = Nothing

    'Controllo Valore di Attivazione (Ultimo Set = 3)
    'Per poter entrare in modalita TRIAL 
    If Format(Dt1, "dd/MM/yyyy") = Format(1, "00") & "/" & "01" & "/" & Trim(Str(180)) + "0" Then
      'D'Autorizzazione alla Validazione TRIAL RN OK
      myImp3 = GetSetting(My.Application.Info.Title, "Settings", "Set3", "Set3")

      'Se Autorizzato il Validazione TRIAL e Data Attivativa Arcaica Set(3)
      If myImp3 = "Set3" Then
        ' When ValDate2 returns True, the trial starts today and ends one month later, both in the
        ' row and in Set3.
        If ValDate2() Then
          'Prima Attivazione Modalita TRIAL (Segna la Data di Attivazione della Modalita TRIAL) Set(3) numeric

          mycm_tmp = New OleDb.OleDbCommand

          cmdsql = "UPDATE TradingSystems SET DataSegnalePrim=%d, DataSegnaleSec=%d WHERE RN=3"
          ' cmdsql is a module-level variable that goes through SetParSQL with the two dates
          ' before it is executed.
          SetParSQL(cmdsql, Today, DateAdd("m", 1, Today))
          With mycm_tmp
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
          End With

          mycm_tmp = Nothing

          SaveSetting(My.Application.Info.Title, "Settings", "Set3", CheckCh(IncrS(Format(Today, "dd/MM/yyyy") & Format(DateAdd("m", 1, Today), "dd/MM/yyyy"))))

        Else

          'Segna la Data del Sistema Set3 DS&DS
          SaveSetting(My.Application.Info.Title, "Settings", "Set3", CheckCh(IncrS(Format(Today, "dd/MM/yyyy") + Format(DateAdd("m", 1, Today), "dd/MM/yyyy"))))

        End If

      Else
        'Primo Utilizzo NON AUTORIZZATO Modalita TRIAL o Controlla uno spostamento Data del Sistema (3) (Alterazione del Sistema)
        'Set(3) = gg-mm-aaaa-gg-mm-aaaa in numeri 64 anni prima della data di attivazione(fissa)
        SaveSetting(My.Application.Info.Title, "Settings", "Set3", CheckCh(IncrS(Format(DateAdd("yyyy", -64, Today), "dd/MM/yyyy") & Format(DateAdd("yyyy", -63, Today), "dd/MM/yyyy"))))

        ' Set3 already exists while the row still carries the inactive marker, so both stores get
        ' a pair dated 64 and 63 years back, and the next start finds Now >= Dt2 and reports the
        ' trial as expired.
        mycm_tmp = New OleDb.OleDbCommand

        cmdsql = "UPDATE TradingSystems SET DataSegnalePrim=%d, DataSegnaleSec=%d WHERE RN=3"
        SetParSQL(cmdsql, DateAdd("yyyy", -64, Today), DateAdd("yyyy", -63, Today))
        With mycm_tmp
          .Connection = DBConnessione
          .CommandType = CommandType.Text
          .CommandText = cmdsql
          .ExecuteNonQuery()
        End With
        mycm_tmp = Nothing

      End If
    Else
      'Se Gia TRIAL Attivato(Impostato(3)=OK RN) e DataSistema Entro un altra data SegSec(4) RN
      If utente = NOTREG1 Then

        ' The trial counts as expired when today reaches Dt2, falls before Dt1 (clock set back),
        ' or is a month or more past Dt1; with Dt1 = day D and Dt2 = D plus one month, on D plus
        ' 10 days none of these hold.
        If Now.Date >= Dt2 Or Today < Dt1 Or Now.Date >= DateAdd("m", 1, Dt1) Then

          'Segna Prima Attivazione Numerica se no Funziona altri 30 GG 04/05/2016

          mycm_tmp = New OleDb.OleDbCommand

          cmdsql = "UPDATE TradingSystems SET DataSegnaleSec=%d WHERE RN=3"
          ' DataSegnaleSec is moved 55 years back so every later start fails the Now >= Dt2 test
          ' again.
          SetParSQL(cmdsql, DateAdd("yyyy", -55, Today))
          With mycm_tmp
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
          End With
          mycm_tmp = Nothing

          SaveSetting(My.Application.Info.Title, "Settings", "Set3", CheckCh(IncrS(Format(Dt1, "dd/MM/yyyy") + Format(DateAdd("yyyy", -55, Today), "dd/MM/yyyy"))))
          MsgBox(NOTREG1 + " Periodo di valutazione Scaduto !!!   Richiedere il numero di Licenza per effettuare la Registrazione ed utilizzare il Programma.", MsgBoxStyle.Critical, PGLABEL)

          CloseAllConn()
          End
        Else
          'Calcola i Giorni di Scadenza della modalita TRIAL
          ndbscad = DateDiff("d", Today, Dt2)
          Dim MyImp4 As String = GetSetting(My.Application.Info.Title, "Settings", "Set3", "Set3")

          ' A mismatch means the row dates and Set3 no longer agree; both are reset to the
          ' 64/63-years-back pair together with the user fields, and the program ends.
          If MyImp4 <> CheckCh(IncrS(Format(Dt1, "dd/MM/yyyy") + Format(Dt2, "dd/MM/yyyy"))) Then
            utente = NOTREG1
            azienda = NOTREG2
            codice = NOTREG1
            utentevar = NOTREG1
            aziendavar = NOTREG2
            codicevar = NOTREG1
            PGLABEL = NOTREG1 + " " + NOTREG2

            'Azzera i dati utente e la Data di Scadenza
            mycm_tmp = New OleDb.OleDbCommand
            With mycm_tmp
              .Connection = DBConnessione
              .CommandType = CommandType.Text
              ' Dates inside # literals are written MM/dd/yyyy, while Set3 uses dd/MM/yyyy; keep
              ' each order where it is used.
              .CommandText = "UPDATE TradingSystems SET Titolo='" + CheckBlank(Trim(utentevar)) + "', Portafoglio='" + CheckBlank(Trim(aziendavar)) + "', Mercato='" + CheckBlank(Trim(codicevar)) + "', DataSegnalePrim=#" + Format(DateAdd("yyyy", -64, Today), "MM/dd/yyyy") + "#, DataSegnaleSec=#" + Format(DateAdd("yyyy", -63, Today), "MM/dd/yyyy") + "# WHERE RN=3"
              .ExecuteNonQuery()
            End With
            mycm_tmp = Nothing

            SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(utentevar + aziendavar)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(codicevar)))
            SaveSetting(My.Application.Info.Title, "Settings", "Set3", CheckCh(IncrS(Format(DateAdd("yyyy", -64, Today), "dd/MM/yyyy") + Format(DateAdd("yyyy", -63, Today), "dd/MM/yyyy"))))

            CloseAllConn()
            End
          End If

          PGLABEL = PROGRAM + "  Ver. " + VER + "  -  " + utente + "  [" + azienda + "]"

          'Se ancora nei 30 giorni di prova Calcola i giorni passati con +1 per volta del periodo di prova 
          If nn > 30 Or nn < 0 Then Exit Sub
          nn = nn + 1
        End If
      Else
        'PROGRAMMA IN VERSIONE REGISTRATA Controllo caricamento decodifica e storic in SET Setting
        'Che impedisce di controllare il programma in circolazione con un altra copia (controllo manomissioni)
        Dim MyImp4 As String = GetSetting(My.Application.Info.Title, "Settings", "Set1", "Set1")
        Dim Constr As String = GetSetting(My.Application.Info.Title, "Settings", "Set2", "Set2")

        If MyImp4 <> CheckCh(IncrS(utente + azienda)) Or Constr <> CheckCh(IncrS(codice)) Then
          utente = NOTREG1
          azienda = NOTREG2
          codice = NOTREG1
          utentevar = NOTREG1
          aziendavar = NOTREG2
          codicevar = NOTREG1
          PGLABEL = NOTREG1 + " " + NOTREG2

          'Azzera Info Aziendali
          mycm_tmp = New OleDb.OleDbCommand
          With mycm_tmp
            .Connection = DBConnessione
            .CommandType = CommandType.Text
            .CommandText = "UPDATE TradingSystems SET Titolo='" + CheckBlank(Trim(utentevar)) + "', Portafoglio='" + CheckBlank(Trim(aziendavar)) + "', Mercato='" + CheckBlank(Trim(codicevar)) + "' WHERE RN=3"
            .ExecuteNonQuery()
          End With
          mycm_tmp = Nothing

          SaveSetting(My.Application.Info.Title, "Settings", "Set1", CheckCh(IncrS(utentevar + aziendavar)))
          SaveSetting(My.Application.Info.Title, "Settings", "Set2", CheckCh(IncrS(codicevar)))

          CloseAllConn()
          End
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Each character of trimmed paro+para is followed by 140\len-1 filler characters Chr(36+i\2);
  ''' with 14 characters that is 9 fillers, giving exactly 140. Empty input skips the loop, so no
  ''' division by zero occurs. The result is -1 or 0, used as a Boolean by callers.
  ''' </summary>
  Public Function VerForm2(ByVal paro As String, ByVal para As String, ByVal cod As String) As Integer
    'Controlla registrazione avvenuta (Codice Utente)
    Dim ParoA2 As String = Trim(paro) + Trim(para)
    Dim ParoA1 As String = ""
    For i As Integer = 1 To Len(ParoA2)
      ParoA1 = ParoA1 + Mid(ParoA2, i, 1) + PutString(140 \ Len(ParoA2) - 1, Chr(36 + (i \ 2)))
    Next
    ParoA2 = Mid(ParoA1 + Space(140), 1, 140)
    ' The reorder takes blocks 1-20, 91-110, 21-50, 111-140 and 51-90 (20+20+30+30+40), so each of
    ' the 140 positions is used once.
    ParoA2 = Mid(ParoA2, 1, 20) + Mid(ParoA2, 91, 20) + Mid(ParoA2, 21, 30) + Mid(ParoA2, 111, 30) + Mid(ParoA2, 51, 40)
    ParoA1 = GeneraStr()
    Dim ParoA3 As String = ""
    For i As Integer = 1 To 140
      ParoA3 = ParoA3 & Incrocio(Mid(ParoA2, i, 1), Mid(ParoA1, i, 1))
    Next
    ' The crossed string is reduced by HFCode and compared with the trimmed cod.
    ParoA1 = HFCode(ParoA3)
    If Trim(cod) <> ParoA1 Then
      Return 0
    End If
    Return -1
  End Function

  ''' <summary>
  ''' Uses the same padding as VerForm2 but with Chr(32+i\2) fillers; with 20 input characters there
  ''' are 6 fillers each, 7 per character, 140 in total. Input of 71 to 140 characters gets no
  ''' fillers and is padded with spaces.
  ''' </summary>
  Public Function IncrS(ByVal ps1 As String) As String
    Dim ss As String = ""
    For i As Integer = 1 To Len(ps1)
      ss = ss & Mid(ps1, i, 1) & PutString(140 \ Len(ps1) - 1, Chr(32 + (i \ 2)))
    Next
    ps1 = Mid(ss + Space(140), 1, 140)
    ss = GeneraStr()
    Dim ss1 As String = ""
    For i As Integer = 1 To 140
      ss1 = ss1 & Incrocio(Mid(ps1, i, 1), Mid(ss, i, 1))
    Next
    ' The result is rotated into blocks 91-140, 1-50 and 51-90, still 140 characters, so equal
    ' inputs always give equal outputs for comparison.
    ss1 = Mid(ss1, 91, 50) + Mid(ss1, 1, 50) + Mid(ss1, 51, 40)
    Return ss1
  End Function

  Public Sub ValDate()
    Dim ss As String = "", s1 As String = "", s2 As String = ""
    ' The text is 28 characters, so 128\28-1 gives 3 fillers per character, 112 characters, then
    ' 16 spaces pad it to 128.
    ss = "Programma" + Format(Today, "dd-MM-yyyy") + "Miroto vX"
    For i As Integer = 1 To Len(ss)
      s1 = s1 & Mid(ss, i, 1) & PutString(128 \ Len(ss) - 1, Chr(32 + (i \ 2)))
    Next
    ss = Mid(s1 + Space(128), 1, 128)
    s1 = GeneraStr()
    s2 = ""
    ' Only positions 7 to 128 are crossed, so s2 has 122 characters and the last block 101-128
    ' yields 22 of them.
    For i As Integer = 7 To 128
      s2 = s2 & Incrocio(Mid(ss, i, 1), Mid(s1, i, 1))
    Next
    s2 = CheckCh(Mid(s2, 51, 50) + Mid(s2, 1, 50) + Mid(s2, 101, 28))
    ' Kill raises an error when the file does not exist, so this sub needs the file to be present
    ' before it rewrites it.
    Kill(path_db + "Miroto.cfg")
    My.Computer.FileSystem.WriteAllText(path_db + "Miroto.cfg", Trim(s2), False)
  End Sub

End Module
