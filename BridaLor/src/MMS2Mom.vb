Imports System.IO
Imports Ionic.Zip
Imports System.Data.OleDb

''' <summary>
''' Every reader fills the module-level arrays below. A call to LeggiDatiMS therefore overwrites the
''' records of the previous security, and callers must finish with MSDati2 before the next read.
''' </summary>
Module MMS2Mom


    ''' <summary>
    ''' This is replaced on each ImportaDirMS call and holds the MetaStockFL security object keyed
    ''' by folder path.
    ''' </summary>
    Private MSCollection As Collection


    'FILE MASTER
    Public Structure MasterMS1          'funziona per file: Master
        Dim NumFile As Integer          '     LONG
        Dim NextFile As Integer         '     LONG
        Dim ZText As String             '     TEXT * 46
    End Structure
    ''' <summary>
    ''' This is one decoded security entry from Master. PrimaData and UltimaData are Object so that
    ''' they can stay unset when a date does not parse.
    ''' </summary>
    Public Structure MasterMS2          'funziona per file: Master
        Dim NumFile As Integer          'BYTE
        Dim TipoFile As String          '     CHAR * 2
        Dim NumCampi As Integer         '     BYTE
        Dim NomeTitolo As String        '     CHAR * 16
        Dim CT_v2_8_flag As Char        '     CHAR * 1
        Dim PrimaData As Object         '     LONG
        Dim UltimaData As Object        '     LONG
        Dim Periodo As Char             '     CHAR * 1
        Dim IDayTime As Integer         '     LONG
        Dim Ticker As String            '     CHAR * 16
        Dim Flag As Char                '     CHAR * 1
    End Structure

    'FILES DI DATI
    Public Structure DatiMS1            'funziona per file: .dat
        Dim Max_recs As Integer         '     INTEGER = 2 bytes
        Dim last_rec As Integer         '     INTEGER = 2 bytes
        Dim ZText As String             '     CHAR * 24
    End Structure
    ''' <summary>
    ''' This is one decoded price row. Data is Object so that an invalid date can be stored as the
    ''' number 0, which IsDate rejects.
    ''' </summary>
    Public Structure DatiMS2            'funziona per file: .dat
        Dim Data As Object              '     REAL    = 4 bytes
        Dim Open As Single              '     REAL    = 4 bytes
        Dim high As Single              '     REAL    = 4 bytes
        Dim low As Single               '     REAL    = 4 bytes
        Dim Close As Single             '     REAL    = 4 bytes
        Dim Volume As Single            '     REAL    = 4 bytes
        Dim optint As Single            '     REAL    = 4 bytes
    End Structure

    'HEADER FILES DI DATI
    Public Structure dathdr5            'funziona per file: .dat
        Dim Max_recs As Integer         'INTEGER = 2 bytes
        Dim last_rec As Integer         'INTEGER = 2 bytes
        Dim zeroes As String            'CHAR * 10 or 16
    End Structure
    Public Structure dathdr6            'funziona per file: .dat
        Dim Max_recs As Integer         'INTEGER = 2 bytes
        Dim last_rec As Integer         'INTEGER = 2 bytes
        Dim zeroes As String            'CHAR * 10 or 16
    End Structure
    Public Structure dathdr7            'funziona per file: .dat
        Dim Max_recs As Integer         'INTEGER = 2 bytes
        Dim last_rec As Integer         'INTEGER = 2 bytes
        Dim zeroes As String            'CHAR * 10 or 16
    End Structure

    'DATI DEI FILES .dat
    Public Structure ctdata5            'funziona per file: .dat (5 campi)
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
    End Structure
    Public Structure ctdata6            'funziona per file: .dat (6 campi)
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim open1 As Byte
        Dim open2 As Byte
        Dim open3 As Byte
        Dim open4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
    End Structure
    Public Structure ctdata7            'funziona per file: .dat (7 campi)
        Dim date1 As Byte
        Dim date2 As Byte
        Dim date3 As Byte
        Dim date4 As Byte
        Dim open1 As Byte
        Dim open2 As Byte
        Dim open3 As Byte
        Dim open4 As Byte
        Dim high1 As Byte
        Dim high2 As Byte
        Dim high3 As Byte
        Dim high4 As Byte
        Dim low1 As Byte
        Dim low2 As Byte
        Dim low3 As Byte
        Dim low4 As Byte
        Dim close1 As Byte
        Dim close2 As Byte
        Dim close3 As Byte
        Dim close4 As Byte
        Dim volume1 As Byte
        Dim volume2 As Byte
        Dim volume3 As Byte
        Dim volume4 As Byte
        Dim op_int1 As Byte
        Dim op_int2 As Byte
        Dim op_int3 As Byte
        Dim op_int4 As Byte
    End Structure

    'RECORDS DI DATI
    Public Structure rec_1              'funziona per file: Master
        Dim num_files As Integer        'INTEGER = 2 bytes
        Dim file_num As Integer         'INTEGER = 2 bytes
        Dim zeroes As String            'CHAR * 49
    End Structure
    '----------------------------------------------------------------------------------
    'The Master is, as the name implies, a master index of the files contained in this
    'file. Unlike the Data Header, it is allowed to grow so more files can be added.
    'When a file is added to the F## file, then a corresponding record is entered into
    'the Master file to record its exis-tence. This Master file is so called because it
    'describes all of the other files on a particular exchange, so that you know what
    'is on the exchange without having to guess and look in every .dat file. This file
    'is added to by both the update program and by the Desktop, whenever a new issue
    'is added. When a new Data Header is added, the original Master is deleted by the
    'Desktop and replaced by a larger one.
    '----------------------------------------------------------------------------------
#Region ""
    '   CAMI                                                                LUNGHEZZA
    '
    '   RECORD 1 = FILE MASTER - 51 caratteri:
    '       Number of files in this dat-file (the number of records)                B
    '       First not-yet-occupied file number (file 27, "Z", is reserved)          B
    '       zeroes (4 - 51)
    '
    '          XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX
    '          XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX
    '          XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX
    '          XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX
    '          XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX  XXXX
    '          XXXX
    '----------------------------------------------------------------------------------
#End Region
    ''' <summary>
    ''' This is one 53-byte security entry in Master. ListaTitoliMS gives the byte offsets of each
    ''' field.
    ''' </summary>
    Public Structure rec_2to255     'funziona per file: Master
        Dim file_num As Byte        '     BYTE = 1 byte
        Dim file_type As String     '     CHAR * 2
        Dim rec_len As Byte         '     BYTE = 1 byte
        Dim num_fields As Byte      '     BYTE = 1 byte
        Dim reserved1 As String     '     CHAR * 1
        Dim issue_name As String    '     CHAR * 16
        Dim reserved2 As Char       '     CHAR * 1
        Dim CT_v2_8_flag As Char    '     CHAR * 1
        Dim first_date1 As Byte     '     LONG = 4 bytes
        Dim first_date2 As Byte     '
        Dim first_date3 As Byte     '
        Dim first_date4 As Byte     '
        Dim last_date1 As Byte      '     LONG = 4 bytes
        Dim last_date2 As Byte      '
        Dim last_date3 As Byte      '
        Dim last_date4 As Byte      '
        Dim time_frame As Char      '     CHAR * 1
        Dim ida_time As Integer     '     LONG = 4 bytes
        Dim symbol As String        '     CHAR * 16
        Dim reserved3 As Char       '     CHAR * 1
        Dim Flag As Char            '     CHAR * 1
        Dim reserved4 As Char       '     CHAR * 1
    End Structure
    '-----------------------+--------------------------------------------------------
    '   DESCRIZIONE         |  UTILIZZO
    '-----------------------+--------------------------------------------------------
    '1: File Number         |  The number of the FNN.DAT file that applies to this
    '                       |  issue. For example, if this record is read from the
    '                       |  master file and the issue number is four, then the
    '                       |  file FN4.DAT will be the data file for this issue.
    '-----------------------+--------------------------------------------------------
    '2: File Type Code      |  This is an identifier kept in each of the master file
    '                       |  records, and is ignored by the Desktop.
    '-----------------------+--------------------------------------------------------
    '3: CBS V2.8 Fund flag  |  This one-byte flag is used by the Desktop to identify
    '                       |  funds. To set this flag, the user must have used the
    '                       |  CBS V2.8 function to add the fund. The flag is set at
    '                       |  the time when the file is added. This flag has an
    '                       |  unusual string. It consists of a "hyphen" character
    '                       |  (which is a "negative" space with an ASCII value of
    '                       |  255). Funds are identified by having a minus-zero in
    '                       |  the field where any normal issue would have the date.
    '                       |  If all bytes in this flag are equal to "0" (zero),
    '                       |  then the issue is a fund.
    '                       |  Also used by the Desktop, one byte for each of four
    '                       |  fields. If any of these fields contain the hyphen
    '                       |  character, the corresponding field being equal to a
    '                       |  hyphen with the highest order bit set. If any of the
    '                       |  characters corresponding to one of the 4 fields
    '                       |  contains the hyphen, then the file that corresponds
    '                       |  to this issue will have a two-byte integer stored in
    '                       |  each field. The number of bytes that are set up for
    '                       |  each record depends on the number of fields used by
    '                       |  the issue.
    '-----------------------+--------------------------------------------------------
    '4: First Date          |  These four bytes are read by the Desktop to form a
    '                       |  single-precision number. The format of the single-
    '                       |  precision is mmddyy. This number will be converted to
    '                       |  a date by using the data conversion routine built
    '                       |  into the Desktop.
    '-----------------------+--------------------------------------------------------
    '5: Last Date           |  These four bytes are read by the Desktop to form a
    '                       |  single-precision number. The format of the single-
    '                       |  precision is mmddyy. This number will be converted to
    '                       |  a date by using the data conversion routine built
    '                       |  into the Desktop.
    '-----------------------+--------------------------------------------------------
    '6: Time Frame          |  This is an identifier kept in each of the master file
    '                       |  records.
    '                       |  This code is used by the Desktop to determine whether
    '
    '                       |  to update the file as part of a daily or interday
    '                       |  update. If a 1 or a D appears, it is considered as a
    '                       |  daily file (and will be updated from the CBS data
    '                       |  files populated by the CBS Info service on any day
    '                       |  when an update of daily data is done), and if a 2 or
    '                       |  an H is here, it is treated as not being a daily file
    '                       |  and will be updated from the CBS_INT.DAT file (which
    '                       |  otherwise doesn't exist). 3 and W is a weekly update,
    '                       |  and 4 and M is monthly. A "Z" means this file will
    '                       |  not be updated and is just a data file for the user.
    '
    '                       |  If a lowercase letter is used in this field, the
    '                       |  Desktop will expect file numbers that end in the
    '                       |  letter "q" to contain real-time data. (Files with
    '                       |  numbers that end in "q" have normal market data but
    '                       |  are updated via modem through the RN line service,
    '                       |  which was for users on contract only.)
    '                       |  NOTE: Any time an F##.DAT is created by the Desktop
    '                       |  with the identifier code in this byte-location in the
    '                       |  master file being a lower case, you will be unable
    '                       |  to modify the F##.DAT file with the Desktop program.
    '-----------------------+--------------------------------------------------------
    '7: Interday Time       |  This field is ignored by the Desktop. Normally, uses
    '                       |  of this program keep a symbol file for each exchange.
    '                       |  The idea is that the file is a database which can be
    '                       |  read by an interface program to standardize the list
    '                       |  of symbols into a form more palatable and less
    '                       |  "user-surprising". This four-byte record may have a
    '                       |  history of other storage.
    '-----------------------+--------------------------------------------------------
    '8: Issue Name Start    |  The issue name is retrieved as a 15-character string.
    '                       |  It is generally displayed in titles on the screen and
    '                       |  is used for the user's convenience.
    '-----------------------+--------------------------------------------------------
    '9: Ticker Symbol Start |  Desktop uses this and the issue name in this record to
    '                       |  identify the file number when first creating a new
    '                       |  file number. It is possible for "dead" symbols to
    '                       |  appear twice as two different issues in the master
    ' 
    '                       |  files. The ticker symbol is also used by the Desktop
    '                       |  to display titles on the screen and for the user's
    '                       |  convenience. Since the Desktop will search the file
    '                       |  master for the most recently added issue of a
    '                       |  particular ticker, a "dead" symbol can be used again.
    '-----------------------+--------------------------------------------------------

    'VARIABILI
    Public MSMaster1 As MasterMS1
    ''' <summary>
    ''' Indexes 1 to 255 are filled. Index 0 is never used.
    ''' </summary>
    Public MSMaster2(255) As MasterMS2
    Public MSDati1 As DatiMS1
    ''' <summary>
    ''' This is grown only by LeggiDatiMS and never shrunk. Index 0 is never filled.
    ''' </summary>
    Public MSDati2() As DatiMS2
    ''' <summary>
    ''' This is the current upper bound shared by the four record arrays. It starts at 0, so the
    ''' first read always resizes them.
    ''' </summary>
    Public numvalMS As Long

    'HEADER
    Public Declare Function CVSMBF Lib "QPRO32.DLL" Alias "CVSMBF" (ByVal bstrSingleMBF As String) As Single
    ''' <summary>
    ''' A Declare marshals the String as ANSI, so each of the two characters reaches memory as one
    ''' byte, with the first character as the low byte. For example, Chr(44) &amp; Chr(1) gives 44 +
    ''' 256 = 300.
    ''' </summary>
    Public testaDat71 As dathdr7
    Public testaDat72() As ctdata7
    Public testaDat61 As dathdr6
    Public testaDat62() As ctdata6
    Public testaDat51 As dathdr5
    Public testaDat52() As ctdata5

    ''' <summary>
    ''' Entries 0 to numtitMS - 1 hold the names chosen in the selection dialog. They are compared
    ''' with the issue name after ClearNPC.
    ''' </summary>
    Public v_seltit(9999) As String
    ''' <summary>
    ''' This is set to the security count before the selection dialog opens and read back after it
    ''' closes. Zero then means nothing was chosen, and the import is skipped.
    ''' </summary>
    Public numtitMS As Integer

    ''' <summary>
    ''' This reads one daily data file into MSDati2(1 to last_rec - 1) and returns last_rec, which
    ''' is the record count plus the header slot; a file that ends sooner returns its own record
    ''' count plus one. It returns 0 when the period is not D, when
    ''' numfields is below 5, or when the file does not exist. Callers treat 0 as nothing to import.
    ''' </summary>
    Function LeggiDatiMS(ByVal pathname As String, ByVal numfields As Integer, ByVal period As String, ByVal okwarning As Integer) As Short
        Dim Numero As Single
        Dim dataString As String
        Dim i As Integer
        Dim okdatilettiMS As Integer
        ' Errors do not stop the read. A failing statement is skipped and execution goes on with
        ' the next one, so a field that cannot be decoded keeps whatever its array slot held
        ' before.
        On Error Resume Next
        '----- .DAT shows daily (end of day) information for all time, starting with the
        '      beginning of the data available or tracked in the CBS Info service.
        '----- .MAC shows the same data as the .DAT file, except that it is only carried
        '      for the last 60 months, the Desktop deleting older data as it updates files.
        '----- .MID shows information similar to the .DAT file files, except that at this time
        '      this information is collected in real time and stored in one-second intervals.
        '      Previously, if user was on contract, this data would be collected in 30-min
        '      intervals. At this time, because RN is officially off our contract, .MID files
        '      are also available from the 30-min database.
        '----- .MIC shows the same data as the associated .MID file, except that it is only
        '      carried for the last 60 minutes, the Desktop deleting older data as it updates
        '      files.
        If (Trim(UCase(period))) <> "D" Then 'solo file daily
            LeggiDatiMS = 0
            Exit Function
        End If
        '------------------------------------
        If numfields < 5 Then
            LeggiDatiMS = 0
            Exit Function
        End If
        '------------------------------------
        If Dir(pathname) <> "" Then
            ' The whole file is read at once. Every offset below indexes this buffer.
            Dim byteData() As Byte = My.Computer.FileSystem.ReadAllBytes(pathname)
            '----- TESTATA FILES: DONE
            If numfields = 7 Then
                ' The first two header bytes hold the maximum record count and the next two the
                ' last record number, both as 16-bit values decoded through CVI.
                testaDat71.Max_recs = CVI(Chr(byteData(0)) & Chr(byteData(1)))
                testaDat71.last_rec = CVI(Chr(byteData(2)) & Chr(byteData(3)))
                testaDat71.zeroes = ""
                ' The zeroes field holds the decimal text of each byte joined together, not the
                ' raw characters. Three zero bytes become "000". The header takes 24, 20 or 16
                ' bytes here for 7, 6 or 5 fields.
                For i = 4 To 27
                    testaDat71.zeroes = testaDat71.zeroes & byteData(i)
                Next
                MSDati1.Max_recs = testaDat71.Max_recs
                MSDati1.last_rec = testaDat71.last_rec
                MSDati1.ZText = testaDat71.zeroes
            ElseIf numfields = 6 Then
                testaDat61.Max_recs = CVI(Chr(byteData(0)) & Chr(byteData(1)))
                testaDat61.last_rec = CVI(Chr(byteData(2)) & Chr(byteData(3)))
                testaDat61.zeroes = ""
                For i = 4 To 23
                    testaDat61.zeroes = testaDat61.zeroes & byteData(i)
                Next
                MSDati1.Max_recs = testaDat61.Max_recs
                MSDati1.last_rec = testaDat61.last_rec
                MSDati1.ZText = testaDat61.zeroes
            ElseIf numfields = 5 Then
                testaDat51.Max_recs = CVI(Chr(byteData(0)) & Chr(byteData(1)))
                testaDat51.last_rec = CVI(Chr(byteData(2)) & Chr(byteData(3)))
                testaDat51.zeroes = ""
                For i = 4 To 19
                    testaDat51.zeroes = testaDat51.zeroes & byteData(i)
                Next
                MSDati1.Max_recs = testaDat51.Max_recs
                MSDati1.last_rec = testaDat51.last_rec
                MSDati1.ZText = testaDat51.zeroes
            End If
            '----
            If MSDati1.last_rec > (numvalMS - 2) Then
                numvalMS = numvalMS + MSDati1.last_rec + 100
                ReDim testaDat72(numvalMS)
                ReDim testaDat62(numvalMS)
                ReDim testaDat52(numvalMS)
                ReDim MSDati2(numvalMS)
            End If
            '****** leggi dati
            Application.DoEvents()
            ' The return value is set from the header before any record is decoded. An early Exit
            ' Function on a short file returns i instead, so callers loop up to the last record
            ' decoded.
            LeggiDatiMS = MSDati1.last_rec
            ' A record holds 4 bytes a field (28, 24 or 20), and the header takes one record, so
            ' record i starts at byte i * 28 for 7 fields. Index 0 is never filled, and last_rec
            ' counts that header slot, so the records are 1 to last_rec - 1. For example, record 2
            ' of 7 fields has its date in bytes 56 to 59.
            For i = 1 To (MSDati1.last_rec - 1)
                ' The loop stops as soon as the record's first byte would lie past the end of the
                ' file.
                If (i * numfields * 4) >= byteData.Length Then
                    LeggiDatiMS = i
                    Exit Function
                End If
                If numfields = 7 Then
                    testaDat72(i).date1 = byteData(i * 28)
                    testaDat72(i).date2 = byteData(i * 28 + 1)
                    testaDat72(i).date3 = byteData(i * 28 + 2)
                    testaDat72(i).date4 = byteData(i * 28 + 3)
                    testaDat72(i).open1 = byteData(i * 28 + 4)
                    testaDat72(i).open2 = byteData(i * 28 + 5)
                    testaDat72(i).open3 = byteData(i * 28 + 6)
                    testaDat72(i).open4 = byteData(i * 28 + 7)
                    testaDat72(i).high1 = byteData(i * 28 + 8)
                    testaDat72(i).high2 = byteData(i * 28 + 9)
                    testaDat72(i).high3 = byteData(i * 28 + 10)
                    testaDat72(i).high4 = byteData(i * 28 + 11)
                    testaDat72(i).low1 = byteData(i * 28 + 12)
                    testaDat72(i).low2 = byteData(i * 28 + 13)
                    testaDat72(i).low3 = byteData(i * 28 + 14)
                    testaDat72(i).low4 = byteData(i * 28 + 15)
                    testaDat72(i).close1 = byteData(i * 28 + 16)
                    testaDat72(i).close2 = byteData(i * 28 + 17)
                    testaDat72(i).close3 = byteData(i * 28 + 18)
                    testaDat72(i).close4 = byteData(i * 28 + 19)
                    testaDat72(i).volume1 = byteData(i * 28 + 20)
                    testaDat72(i).volume2 = byteData(i * 28 + 21)
                    testaDat72(i).volume3 = byteData(i * 28 + 22)
                    testaDat72(i).volume4 = byteData(i * 28 + 23)
                    testaDat72(i).op_int1 = byteData(i * 28 + 24)
                    testaDat72(i).op_int2 = byteData(i * 28 + 25)
                    testaDat72(i).op_int3 = byteData(i * 28 + 26)
                    testaDat72(i).op_int4 = byteData(i * 28 + 27)
                    ' The date is decoded first. If it does not form a valid date, the whole row
                    ' is set to zero below, and every import loop skips it through IsDate.
                    Numero = MSByte2Single(testaDat72(i).date1, testaDat72(i).date2, testaDat72(i).date3, testaDat72(i).date4)
                    dataString = MSSingle2Date(Numero)
                    If IsDate(dataString) Then
                        MSDati2(i).Data = CDate(dataString)
                        MSDati2(i).Open = MSByte2Single(testaDat72(i).open1, testaDat72(i).open2, testaDat72(i).open3, testaDat72(i).open4)
                        MSDati2(i).high = MSByte2Single(testaDat72(i).high1, testaDat72(i).high2, testaDat72(i).high3, testaDat72(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat72(i).low1, testaDat72(i).low2, testaDat72(i).low3, testaDat72(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat72(i).close1, testaDat72(i).close2, testaDat72(i).close3, testaDat72(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat72(i).volume1, testaDat72(i).volume2, testaDat72(i).volume3, testaDat72(i).volume4)
                        MSDati2(i).optint = MSByte2Single(testaDat72(i).op_int1, testaDat72(i).op_int2, testaDat72(i).op_int3, testaDat72(i).op_int4)
                        ' The order matters here. A zero low first takes the close, then a zero
                        ' open takes that low. With open 0, low 0 and close 12.5, both low and
                        ' open end up as 12.5.
                        If MSDati2(i).low = 0 And MSDati2(i).Close <> 0 Then MSDati2(i).low = MSDati2(i).Close
                        If MSDati2(i).Open = 0 And MSDati2(i).low <> 0 Then MSDati2(i).Open = MSDati2(i).low
                    Else
                        ' Data is set to the number 0, not to a Date. IsDate returns False for a
                        ' non-date, non-string value, which is how later loops tell empty rows
                        ' apart.
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If
                ElseIf numfields = 6 Then
                    testaDat62(i).date1 = byteData(i * 24)
                    testaDat62(i).date2 = byteData(i * 24 + 1)
                    testaDat62(i).date3 = byteData(i * 24 + 2)
                    testaDat62(i).date4 = byteData(i * 24 + 3)
                    testaDat62(i).open1 = byteData(i * 24 + 4)
                    testaDat62(i).open2 = byteData(i * 24 + 5)
                    testaDat62(i).open3 = byteData(i * 24 + 6)
                    testaDat62(i).open4 = byteData(i * 24 + 7)
                    testaDat62(i).high1 = byteData(i * 24 + 8)
                    testaDat62(i).high2 = byteData(i * 24 + 9)
                    testaDat62(i).high3 = byteData(i * 24 + 10)
                    testaDat62(i).high4 = byteData(i * 24 + 11)
                    testaDat62(i).low1 = byteData(i * 24 + 12)
                    testaDat62(i).low2 = byteData(i * 24 + 13)
                    testaDat62(i).low3 = byteData(i * 24 + 14)
                    testaDat62(i).low4 = byteData(i * 24 + 15)
                    testaDat62(i).close1 = byteData(i * 24 + 16)
                    testaDat62(i).close2 = byteData(i * 24 + 17)
                    testaDat62(i).close3 = byteData(i * 24 + 18)
                    testaDat62(i).close4 = byteData(i * 24 + 19)
                    testaDat62(i).volume1 = byteData(i * 24 + 20)
                    testaDat62(i).volume2 = byteData(i * 24 + 21)
                    testaDat62(i).volume3 = byteData(i * 24 + 22)
                    testaDat62(i).volume4 = byteData(i * 24 + 23)
                    Numero = MSByte2Single(testaDat62(i).date1, testaDat62(i).date2, testaDat62(i).date3, testaDat62(i).date4)
                    dataString = MSSingle2Date(Numero)
                    If IsDate(dataString) Then
                        MSDati2(i).Data = CDate(dataString)
                        MSDati2(i).Open = MSByte2Single(testaDat62(i).open1, testaDat62(i).open2, testaDat62(i).open3, testaDat62(i).open4)
                        MSDati2(i).high = MSByte2Single(testaDat62(i).high1, testaDat62(i).high2, testaDat62(i).high3, testaDat62(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat62(i).low1, testaDat62(i).low2, testaDat62(i).low3, testaDat62(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat62(i).close1, testaDat62(i).close2, testaDat62(i).close3, testaDat62(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat62(i).volume1, testaDat62(i).volume2, testaDat62(i).volume3, testaDat62(i).volume4)
                        ' Six-field files have no open interest, so optint is stored as 0.
                        MSDati2(i).optint = 0
                        If MSDati2(i).low = 0 And MSDati2(i).Close <> 0 Then MSDati2(i).low = MSDati2(i).Close
                        If MSDati2(i).Open = 0 And MSDati2(i).low <> 0 Then MSDati2(i).Open = MSDati2(i).low
                    Else
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If
                ElseIf numfields = 5 Then
                    ' Five-field rows are decoded through the ctdata6 slots, leaving the open
                    ' bytes unused. The fields move up by four bytes because there is no open, and
                    ' the offsets step by 20 per record.
                    testaDat62(i).date1 = byteData(i * 20)
                    testaDat62(i).date2 = byteData(i * 20 + 1)
                    testaDat62(i).date3 = byteData(i * 20 + 2)
                    testaDat62(i).date4 = byteData(i * 20 + 3)
                    testaDat62(i).high1 = byteData(i * 20 + 4)
                    testaDat62(i).high2 = byteData(i * 20 + 5)
                    testaDat62(i).high3 = byteData(i * 20 + 6)
                    testaDat62(i).high4 = byteData(i * 20 + 7)
                    testaDat62(i).low1 = byteData(i * 20 + 8)
                    testaDat62(i).low2 = byteData(i * 20 + 9)
                    testaDat62(i).low3 = byteData(i * 20 + 10)
                    testaDat62(i).low4 = byteData(i * 20 + 11)
                    testaDat62(i).close1 = byteData(i * 20 + 12)
                    testaDat62(i).close2 = byteData(i * 20 + 13)
                    testaDat62(i).close3 = byteData(i * 20 + 14)
                    testaDat62(i).close4 = byteData(i * 20 + 15)
                    testaDat62(i).volume1 = byteData(i * 20 + 16)
                    testaDat62(i).volume2 = byteData(i * 20 + 17)
                    testaDat62(i).volume3 = byteData(i * 20 + 18)
                    testaDat62(i).volume4 = byteData(i * 20 + 19)
                    Numero = MSByte2Single(testaDat62(i).date1, testaDat62(i).date2, testaDat62(i).date3, testaDat62(i).date4)
                    dataString = MSSingle2Date(Numero)
                    If IsDate(dataString) Then
                        MSDati2(i).Data = CDate(dataString)
                        MSDati2(i).high = MSByte2Single(testaDat62(i).high1, testaDat62(i).high2, testaDat62(i).high3, testaDat62(i).high4)
                        MSDati2(i).low = MSByte2Single(testaDat62(i).low1, testaDat62(i).low2, testaDat62(i).low3, testaDat62(i).low4)
                        MSDati2(i).Close = MSByte2Single(testaDat62(i).close1, testaDat62(i).close2, testaDat62(i).close3, testaDat62(i).close4)
                        MSDati2(i).Volume = MSByte2Single(testaDat62(i).volume1, testaDat62(i).volume2, testaDat62(i).volume3, testaDat62(i).volume4)
                        ' Five-field files carry no open, so the open copies the close. This keeps
                        ' the row complete for the Valori insert.
                        MSDati2(i).Open = MSDati2(i).Close
                        MSDati2(i).optint = 0
                        If MSDati2(i).low = 0 And MSDati2(i).Close <> 0 Then MSDati2(i).low = MSDati2(i).Close
                        If MSDati2(i).Open = 0 And MSDati2(i).low <> 0 Then MSDati2(i).Open = MSDati2(i).low
                    Else
                        MSDati2(i).Data = 0
                        MSDati2(i).Open = 0
                        MSDati2(i).high = 0
                        MSDati2(i).low = 0
                        MSDati2(i).Close = 0
                        MSDati2(i).Volume = 0
                        MSDati2(i).optint = 0
                    End If
                End If
            Next i
        Else
            ' The message appears only when okwarning is nonzero. Every caller in this module
            ' passes 0.
            If okwarning Then MsgBox("File Master mancante !!!   Operazione annullata.", MsgBoxStyle.Critical, MMain.PGLABEL)
            LeggiDatiMS = 0
        End If
    End Function

    'File Master (Master)
    Function ListaTitoliMS(ByVal pathdir As String, ByVal okwarning As Short) As Short
        Dim i As Integer
        Dim rec1 As rec_1
        Dim rec2(255) As rec_2to255
        Dim Numero As Single
        Dim dataString As String
        On Error Resume Next
        If Dir(pathdir & "\Master") <> "" Then
            Dim byteData() As Byte = My.Computer.FileSystem.ReadAllBytes(pathdir & "\Master")
            '----- RECORD 1
            rec1.num_files = byteData(0)
            rec1.file_num = byteData(2)
            rec1.zeroes = ""
            For i = 3 To 51
                rec1.zeroes = rec1.zeroes & byteData(3)
            Next
            MSMaster1.NumFile = rec1.num_files
            MSMaster1.NextFile = rec1.file_num
            MSMaster1.ZText = rec1.zeroes
            '----- RECORDS 2-255
            For i = 1 To rec1.num_files
                rec2(i).file_num = byteData(i * 53)
                rec2(i).file_type = Chr(byteData(i * 53 + 1)) & Chr(byteData(i * 53 + 2))
                rec2(i).num_fields = byteData(i * 53 + 4)
                rec2(i).issue_name = Chr(byteData(i * 53 + 7))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 8))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 9))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 10))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 11))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 12))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 13))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 14))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 15))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 16))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 17))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 18))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 19))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 20))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 21))
                rec2(i).issue_name = rec2(i).issue_name & Chr(byteData(i * 53 + 22))
                rec2(i).CT_v2_8_flag = Chr(byteData(i * 53 + 24))
                rec2(i).first_date1 = byteData(i * 53 + 25)
                rec2(i).first_date2 = byteData(i * 53 + 26)
                rec2(i).first_date3 = byteData(i * 53 + 27)
                rec2(i).first_date4 = byteData(i * 53 + 28)
                rec2(i).last_date1 = byteData(i * 53 + 29)
                rec2(i).last_date2 = byteData(i * 53 + 30)
                rec2(i).last_date3 = byteData(i * 53 + 31)
                rec2(i).last_date4 = byteData(i * 53 + 32)
                rec2(i).time_frame = Chr(byteData(i * 53 + 33))
                ' Only one byte of the four-byte field is read.
                rec2(i).ida_time = byteData(i * 53 + 34)
                rec2(i).symbol = Chr(byteData(i * 53 + 36))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 37))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 38))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 39))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 40))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 41))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 42))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 43))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 44))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 45))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 46))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 47))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 48))
                rec2(i).symbol = rec2(i).symbol & Chr(byteData(i * 53 + 49))
                rec2(i).Flag = Chr(byteData(i * 53 + 51))
                MSMaster2(i).NumFile = rec2(i).file_num
                MSMaster2(i).TipoFile = rec2(i).file_type
                MSMaster2(i).NumCampi = rec2(i).num_fields
                ' The preference ends up holding the field count of the last listed security that
                ' has 5, 6 or 7 fields. Other counts leave it unchanged.
                If MSMaster2(i).NumCampi > 4 And MSMaster2(i).NumCampi < 8 Then PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = MSMaster2(i).NumCampi
                MSMaster2(i).NomeTitolo = rec2(i).issue_name
                MSMaster2(i).CT_v2_8_flag = rec2(i).CT_v2_8_flag
                Numero = MSByte2Single(rec2(i).first_date1, rec2(i).first_date2, rec2(i).first_date3, rec2(i).first_date4)
                dataString = MSSingle2Date(Numero)
                ' PrimaData is assigned only when the date parses. Otherwise the slot keeps the
                ' value from an earlier Master read.
                If IsDate(dataString) Then MSMaster2(i).PrimaData = CDate(dataString)
                Numero = MSByte2Single(rec2(i).last_date1, rec2(i).last_date2, rec2(i).last_date3, rec2(i).last_date4)
                dataString = MSSingle2Date(Numero)
                ' UltimaData is converted without an IsDate check. If CDate fails, the error is
                ' skipped and the slot keeps its previous value.
                MSMaster2(i).UltimaData = CDate(dataString)
                MSMaster2(i).Periodo = rec2(i).time_frame
                MSMaster2(i).IDayTime = rec2(i).ida_time
                MSMaster2(i).Ticker = rec2(i).symbol
                MSMaster2(i).Flag = rec2(i).Flag
            Next i
            ' The count comes from the header byte, even when some records could not be decoded.
            ListaTitoliMS = MSMaster1.NumFile
        Else
            If okwarning Then MsgBox("File Master mancante !!!   Operazione annullata.", MsgBoxStyle.Critical, MMain.PGLABEL)
            ListaTitoliMS = 0
        End If
    End Function


    ''' <summary>
    ''' This packs the four bytes into a four-character string in file order and converts it from
    ''' Microsoft Binary Format to a .NET Single. If the conversion raises an error, the assignment
    ''' is skipped and the function returns its default of 0.
    ''' </summary>
    Function MSByte2Single(ByRef by1 As Byte, ByRef by2 As Byte, ByRef by3 As Byte, ByRef by4 As Byte) As Single
        Dim vstring As String
        On Error Resume Next
        vstring = Chr(by1)
        vstring = vstring & Chr(by2)
        vstring = vstring & Chr(by3)
        vstring = vstring & Chr(by4)
        MSByte2Single = MetaStockFL.QB2VB.CVSMBF(vstring)
    End Function

    ''' <summary>
    ''' This turns the numeric date form into a day/month/year string. Six digits mean yymmdd in the
    ''' 1900s; for example, 991231 gives "31/12/1999". Seven digits carry a century digit in front:
    ''' 1 gives 20yy, 2 gives 21yy, anything else 19yy. For example, 1240315 gives "15/03/2024". Any
    ''' other length comes back as the plain number text, so every caller checks the result with
    ''' IsDate.
    ''' </summary>
    Function MSSingle2Date(ByRef valin As Single) As String
        On Error Resume Next
        MSSingle2Date = Trim(Str(valin))
        If Len(MSSingle2Date) = 6 Then
            ' The result is day first. Callers parse it with IsDate and CDate, which follow the
            ' current culture's date order.
            MSSingle2Date = Mid(MSSingle2Date, 5, 2) & "/" & Mid(MSSingle2Date, 3, 2) & "/19" & Mid(MSSingle2Date, 1, 2)
        ElseIf Len(MSSingle2Date) = 7 Then
            If Mid(MSSingle2Date, 1, 1) = "1" Then
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/20" & Mid(MSSingle2Date, 2, 2)
            ElseIf Mid(MSSingle2Date, 1, 1) = "2" Then
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/21" & Mid(MSSingle2Date, 2, 2)
            Else
                ' A seven-digit value whose leading digit is neither 1 nor 2 still gets the 1900s
                ' century.
                MSSingle2Date = Mid(MSSingle2Date, 6, 2) & "/" & Mid(MSSingle2Date, 4, 2) & "/19" & Mid(MSSingle2Date, 2, 2)
            End If
        End If
    End Function


    'File Master (Master)
    Function ImportaDirMS(ByVal pathdir As String, ByVal numlev As Integer, ByVal nticker As Integer, ByVal creatit As Integer, ByVal onlyupd As Integer, ByVal onlydef As Integer, ByVal selwindow As Integer, ByVal stipolog As String, ByVal spanier As String) As Short
        Dim tmpmaxrec As Integer
        Dim tmplastrec As Integer
        Dim nf As Integer
        Dim i As Integer
        Dim snf As String
        Dim stitle As String
        Dim vticker() As String
        Dim ticker As String
        Dim vdivtot As Single
        Dim vdiv As Single
        Dim rntitolo As Long
        Dim rnvalore As Long
        Dim sticker As String
        Dim okupdateticker As Integer
        Dim okupdatevalori As Integer
        Dim stitlesearch As String
        Dim sind As Integer
        Dim okattivo As Integer
        Dim numsecworks As Integer
        On Error Resume Next
        Dim msstrutture As New MetaStockFL.MetaStockSecurity
        Dim fndFile As MetaStockFL.MetaStockFLData

        MSCollection = New Collection
        msstrutture.AddPath(pathdir)
        MSCollection.Add(msstrutture, pathdir)

        ' Prices are not taken from this object. They are read per security through LeggiDatiMS
        ' below.
        msstrutture.SymbolsOnly = True
        msstrutture.ReadData()
        numsecworks = msstrutture.MSArray.Count

        ' The return value is set before any work is done, so callers get the security count even
        ' when the loop stops early on a user interruption.
        ImportaDirMS = numsecworks

        If numsecworks = 0 Then
            Exit Function
        End If

        ' The last two parts of the path give the default type and basket. "...\TITOLI\ETF" gives
        ' "TITOLI" and "ETF".
        ' Mono gives folders with "/" (GetDirectories, FolderBrowserDialog): split on both.
        vticker = pathdir.Split("\"c, "/"c)

        If Trim(stipolog) = "" Then
            stitle = ClearPercent(Trim(vticker(vticker.Length - 2)))
        Else
            stitle = Trim(stipolog)
        End If
        If Trim(spanier) = "" Then
            ticker = ClearPercent(Trim(vticker(vticker.Length - 1)))
        Else
            ticker = Trim(spanier)
        End If

        ' The Tipo column is decided by the basket name alone, trimmed and upper-cased. "EUROTLX"
        ' gives OBBLIGAZIONI, and any name not listed falls back to TITOLI.
        If Trim(UCase(ticker)) = "AMERICA" Then
            stitle = "TITOLI"
        ElseIf Trim(UCase(ticker)) = "ASIA" Then
            stitle = "TITOLI"
        ElseIf Trim(UCase(ticker)) = "BLUECHIP" Then
            stitle = "TITOLI"
        ElseIf Trim(UCase(ticker)) = "CRIPTOVALUTE" Then
            stitle = "VALUTE"
        ElseIf Trim(UCase(ticker)) = "ETF" Then
            stitle = "ETF"
        ElseIf Trim(UCase(ticker)) = "EUROMOT" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "EUROPA" Then
            stitle = "TITOLI"
        ElseIf Trim(UCase(ticker)) = "EUROTLX" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "EXTRAMOT" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "FONDI" Then
            stitle = "FONDI"
        ElseIf Trim(UCase(ticker)) = "FOREX" Then
            stitle = "VALUTE"
        ElseIf Trim(UCase(ticker)) = "FUTURES" Then
            stitle = "FUTURES"
        ElseIf Trim(UCase(ticker)) = "INDEX" Then
            stitle = "INDICI"
        ElseIf Trim(UCase(ticker)) = "LISTINO" Then
            stitle = "TITOLI"
        ElseIf Trim(UCase(ticker)) = "OBB" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "OBC" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "OTS" Then
            stitle = "OBBLIGAZIONI"
        ElseIf Trim(UCase(ticker)) = "SICAV A-F" Then
            stitle = "FONDI"
        ElseIf Trim(UCase(ticker)) = "SICAV G-M" Then
            stitle = "FONDI"
        ElseIf Trim(UCase(ticker)) = "SICAV N-Z" Then
            stitle = "FONDI"
        Else
            stitle = "TITOLI"
        End If

        For Each fndFile In msstrutture.MSArray
            okupdatevalori = 0
            If onlydef Then
                ' File numbers below 256 use the .dat extension and 256 and above use .mwd. 255
                ' gives F255.dat and 256 gives F256.mwd. The path is stored only in
                ' definitions-only mode, where TipoMetastock is -1. Otherwise FileMetastock is a
                ' single space and TipoMetastock is 0.
                If fndFile.Info.FileNumber < 256 Then snf = pathdir & "\F" & Trim(Str(fndFile.Info.FileNumber)) & ".dat"
                If fndFile.Info.FileNumber >= 256 Then snf = pathdir & "\F" & Trim(Str(fndFile.Info.FileNumber)) & ".mwd"
                sind = -1
            Else
                snf = " "
                sind = 0
            End If

            If okattivo Or Not selwindow Then

                rntitolo = 0
                Dim dbExeCmd As New OleDbCommand
                dbExeCmd.Connection = DBConnessione2
                dbExeCmd.CommandType = CommandType.Text
                ' The ticker column is chosen by nticker; 2 gives Ticker2. The symbol itself is
                ' passed as a parameter.
                cmdsql = "SELECT RN FROM Titoli WHERE Ticker" & Trim(Str(nticker)) & "=? "
                dbExeCmd.CommandText = cmdsql
                dbExeCmd.Parameters.AddWithValue("@Ticker", Trim(ClearNPC(fndFile.Info.Symbol)))
                Dim objAdapt As New OleDbDataAdapter
                objAdapt.SelectCommand = dbExeCmd
                Dim dbDataSet As New DataSet
                objAdapt.Fill(dbDataSet)
                If dbDataSet.Tables(0).Rows.Count > 0 Then
                    rntitolo = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                    ' rnprimotitolo keeps the first security found or created during the run. It
                    ' is set only while it is still zero.
                    If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                    okupdateticker = -1
                End If
                dbDataSet = Nothing
                objAdapt = Nothing
                dbExeCmd = Nothing
                '
                If rntitolo = 0 Then
                    If creatit Then
                        ' Ticker3 gets the cleaned symbol with ".MI" appended.
                        sticker = Trim(ClearPercent(ClearNPC(fndFile.Info.Symbol))) & ".MI"
                        cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker" & Trim(Str(nticker)) & ", TipoMetastock, FileMetastock, Ticker3) VALUES (%s, %s, %s, %s, %b, %s, %s) "
                        Call SetParSQL(cmdsql, New String() {Trim(ClearPercent(ClearNPC(fndFile.Info.Name))), stitle, ticker, Trim(ClearPercent(ClearNPC(fndFile.Info.Symbol))), sind, snf, sticker})
                        Dim dbCmdIns As New OleDbCommand
                        With dbCmdIns
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            Err.Clear()
                            .ExecuteNonQuery()
                        End With
                        dbCmdIns = Nothing
                        '
                        Dim dbExeCmd2 As New OleDbCommand
                        dbExeCmd2.Connection = DBConnessione2
                        dbExeCmd2.CommandType = CommandType.Text
                        ' The new row's RN is taken as the highest RN in Titoli. This holds only
                        ' if RN grows with each insert and no other row is inserted in between.
                        ' A failed insert leaves rntitolo at 0, so no prices are written.
                        cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                        dbExeCmd2.CommandText = cmdsql
                        Dim objAdapt2 As New OleDbDataAdapter
                        objAdapt2.SelectCommand = dbExeCmd2
                        Dim dbDataSet2 As New DataSet
                        objAdapt2.Fill(dbDataSet2)
                        If dbDataSet2.Tables(0).Rows.Count > 0 And Err.Number = 0 Then
                            rntitolo = CLng(dbDataSet2.Tables(0).Rows(0).Item(0))
                            If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                        End If
                        dbDataSet2 = Nothing
                        objAdapt2 = Nothing
                        dbExeCmd2 = Nothing
                        '
                        okupdateticker = -1
                        Call UpdateDefaultTitoli(rntitolo)
                    Else
                        okupdateticker = 0
                    End If
                Else
                    ' An existing security's name, type, basket and file fields are overwritten
                    ' only when MetastockImportDescrizione is set. Its ticker columns are never
                    ' changed here.
                    If rntitolo <> 0 And PreferenzeGenerali.MetastockImportDescrizione <> 0 Then
                        cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                        Call SetParSQL(cmdsql, New String() {CheckBlankSQL(Trim(ClearPercent(ClearNPC(fndFile.Info.Name)))), stitle, ticker, sind, snf, rntitolo})
                        Dim dbCmdIns As New OleDbCommand
                        With dbCmdIns
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        dbCmdIns = Nothing
                        '
                    End If
                    okupdateticker = -1
                End If

                ' The stop flag is checked once per security, before its prices are read.
                If stopaggstor Then
                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                    Exit For
                End If

                ' Prices are loaded only when the security exists or was just created and
                ' definitions-only mode is off.
                If okupdateticker And rntitolo <> 0 And onlydef = 0 Then 'caricamento base dati

                    frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(fndFile.Info.Name)
                    Application.DoEvents()

                    ' This path always reads 7 fields with a daily period, whatever field count
                    ' the security really has.
                    If fndFile.Info.FileNumber < 256 Then tmpmaxrec = LeggiDatiMS(pathdir & "\F" & Trim(Str(fndFile.Info.FileNumber)) & ".dat", 7, "D", 0)
                    If fndFile.Info.FileNumber >= 256 Then tmpmaxrec = LeggiDatiMS(pathdir & "\F" & Trim(Str(fndFile.Info.FileNumber)) & ".mwd", 7, "D", 0)
                    Application.DoEvents()

                    ' A result of 0 means the file was missing or empty, and the security keeps
                    ' only its Titoli row.
                    If tmpmaxrec Then

                        ' The first record in the file is compared with the stored close for the
                        ' same date. If they differ at three decimals, the ratio of stored to file
                        ' close goes to SplitGrafico, and a full reload is forced. For example, a
                        ' stored close of 20.000 and a file close of 10.000 give a ratio of 2. If
                        ' no row is stored for that date, a full reload happens without a split
                        ' call.
                        If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit Then
                            If IsDate(MSDati2(1).Data) Then
                                rnvalore = 0
                                dbExeCmd = New OleDbCommand
                                dbExeCmd.Connection = DBConnessione2
                                dbExeCmd.CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(1).Data})
                                dbExeCmd.CommandText = cmdsql
                                objAdapt = New OleDbDataAdapter
                                objAdapt.SelectCommand = dbExeCmd
                                dbDataSet = New DataSet
                                objAdapt.Fill(dbDataSet)
                                If dbDataSet.Tables(0).Rows.Count > 0 Then
                                    ' Both closes are compared as text rounded to three decimals,
                                    ' so differences below 0.0005 do not count.
                                    If Format(dbDataSet.Tables(0).Rows(0).Item(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                        okupdatevalori = -1
                                        vdivtot = 1
                                        ' The ratio stays 1 when the file close is zero, which
                                        ' avoids a division by zero.
                                        If MSDati2(1).Close <> 0 Then vdivtot = dbDataSet.Tables(0).Rows(0).Item(1) / MSDati2(1).Close
                                        Call SplitGrafico(rntitolo, vdivtot)
                                    Else
                                        okupdatevalori = 0
                                    End If
                                Else
                                    okupdatevalori = -1
                                End If
                                dbDataSet = Nothing
                                objAdapt = Nothing
                                dbExeCmd = Nothing
                            Else
                                okupdatevalori = 0
                            End If
                        Else
                            okupdatevalori = 0
                        End If

                        ' Every record is written when onlyupd is 0 or the split check asked for a
                        ' reload. Otherwise only the recent window below is written.
                        If onlyupd = 0 Or okupdatevalori Then 'caricamento base dati
                            For nf = 1 To (tmpmaxrec - 1)
                                If stopaggstor Then
                                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                    Exit For
                                End If

                                ' Rows whose date failed to decode hold 0 and are skipped.
                                If IsDate(MSDati2(nf).Data) Then
                                    rnvalore = 0
                                    dbExeCmd = New OleDbCommand
                                    dbExeCmd.Connection = DBConnessione2
                                    dbExeCmd.CommandType = CommandType.Text
                                    ' The stored Differenza is read here so that an update of the
                                    ' first record can keep it.
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(nf).Data})
                                    dbExeCmd.CommandText = cmdsql
                                    objAdapt = New OleDbDataAdapter
                                    objAdapt.SelectCommand = dbExeCmd
                                    dbDataSet = New DataSet
                                    objAdapt.Fill(dbDataSet)
                                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                                        rnvalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                        vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                    End If
                                    dbDataSet = Nothing
                                    objAdapt = Nothing
                                    dbExeCmd = Nothing
                                    '
                                    If rnvalore = 0 Then ' (data non trovata: crea)
                                        If nf = 1 Then
                                            vdiv = 0
                                        Else
                                            If MSDati2(nf - 1).Close = 0 Then
                                                vdiv = 0
                                            Else
                                                ' This is the percent change from the previous
                                                ' record in the file. A close going from 10 to 10.5
                                                ' gives 5. When the previous close is 0, for example
                                                ' on a skipped row, the change is stored as 0.
                                                vdiv = MSDati2(nf).Close / MSDati2(nf - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(nf).Data, MSDati2(nf).Open, MSDati2(nf).low, MSDati2(nf).high, MSDati2(nf).Close, MSDati2(nf).Volume, vdiv})
                                        Dim dbCmdIns As New OleDbCommand
                                        With dbCmdIns
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdIns = Nothing
                                        '
                                    ElseIf rnvalore <> 0 Then ' (data trovata: aggiorna)
                                        ' The first record has no previous record, so vdiv keeps
                                        ' the Differenza already stored for that row.
                                        If nf = 1 Then
                                        Else
                                            If MSDati2(nf - 1).Close <> 0 Then vdiv = MSDati2(nf).Close / MSDati2(nf - 1).Close * 100 - 100
                                        End If
                                        cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                        Call SetParSQL(cmdsql, New String() {MSDati2(nf).Open, MSDati2(nf).low, MSDati2(nf).high, MSDati2(nf).Close, MSDati2(nf).Volume, vdiv, rnvalore})
                                        Dim dbCmdupd As New OleDbCommand
                                        With dbCmdupd
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdupd = Nothing
                                        '
                                    End If
                                End If
                            Next nf
                        Else
                            ' The recent window covers the last N + 1 records. With 500 records
                            ' (tmpmaxrec 501) and N = 20, records 480 to 500 are written. When N
                            ' is at least the record count, the window starts at 1.
                            If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < tmpmaxrec - 1 Then
                                tmplastrec = tmpmaxrec - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                            Else
                                tmplastrec = 1
                            End If
                            For nf = tmplastrec To (tmpmaxrec - 1)
                                If IsDate(MSDati2(nf).Data) Then
                                    rnvalore = 0
                                    dbExeCmd = New OleDbCommand
                                    dbExeCmd.Connection = DBConnessione2
                                    dbExeCmd.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(nf).Data})
                                    dbExeCmd.CommandText = cmdsql
                                    objAdapt = New OleDbDataAdapter
                                    objAdapt.SelectCommand = dbExeCmd
                                    dbDataSet = New DataSet
                                    objAdapt.Fill(dbDataSet)
                                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                                        rnvalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                        vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                    End If
                                    dbDataSet = Nothing
                                    objAdapt = Nothing
                                    dbExeCmd = Nothing
                                    '
                                    If rnvalore = 0 Then ' (data non trovata: crea)
                                        If nf = 1 Then
                                            vdiv = 0
                                        Else
                                            If MSDati2(nf - 1).Close = 0 Then
                                                vdiv = 0
                                            Else
                                                vdiv = MSDati2(nf).Close / MSDati2(nf - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(nf).Data, MSDati2(nf).Open, MSDati2(nf).low, MSDati2(nf).high, MSDati2(nf).Close, MSDati2(nf).Volume, vdiv})
                                        Dim dbCmdIns As New OleDbCommand
                                        With dbCmdIns
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdIns = Nothing
                                        '
                                    ElseIf rnvalore <> 0 Then ' (data trovata: aggiorna)
                                        If nf = 1 Then
                                        Else
                                            If MSDati2(nf - 1).Close <> 0 Then vdiv = MSDati2(nf).Close / MSDati2(nf - 1).Close * 100 - 100
                                        End If
                                        cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                        Call SetParSQL(cmdsql, New String() {MSDati2(nf).Open, MSDati2(nf).low, MSDati2(nf).high, MSDati2(nf).Close, MSDati2(nf).Volume, vdiv, rnvalore})
                                        Dim dbCmdupd As New OleDbCommand
                                        With dbCmdupd
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdupd = Nothing
                                        '
                                    End If
                                End If
                            Next nf
                        End If

                    End If

                End If

            End If

        Next

    End Function

    'File Master (Master)
    Function ImportaDirMSOld(ByVal pathdir As String, ByVal numlev As Integer, ByVal nticker As Integer, ByVal creatit As Integer, ByVal onlyupd As Integer, ByVal onlydef As Integer, ByVal selwindow As Integer, ByVal stipolog As String, ByVal spanier As String) As Short
        Dim tmpmaxrec As Integer
        Dim tmplastrec As Integer
        Dim nf As Integer
        Dim i As Integer
        Dim snf As String
        Dim stitle As String
        Dim vticker() As String
        Dim ticker As String
        Dim vdivtot As Single
        Dim vdiv As Single
        Dim rntitolo As Long
        Dim rnvalore As Long
        Dim sticker As String
        Dim okupdateticker As Integer
        Dim okupdatevalori As Integer
        Dim stitlesearch As String
        Dim sind As Integer
        Dim okattivo As Integer
        Dim numsecworks As Integer
        On Error Resume Next
        numsecworks = ListaTitoliMS(pathdir, 0)

        ImportaDirMSOld = numsecworks

        ' The cursor is set back to normal while the modal dialog is open, and to the wait cursor
        ' again once it closes.
        If selwindow Then
            Cursor.Current = Cursors.Default
            numtitMS = numsecworks
            Dim F As New f_seltms
            F.ShowDialog()
            If numtitMS = 0 Then numsecworks = 0
            Cursor.Current = Cursors.WaitCursor
        End If

        If numsecworks Then

            ' Mono gives folders with "/" (GetDirectories, FolderBrowserDialog): split on both.
            vticker = pathdir.Split("\"c, "/"c)

            If Trim(stipolog) = "" Then
                stitle = ClearPercent(Trim(vticker(vticker.Length - 2)))
            Else
                stitle = Trim(stipolog)
            End If
            If Trim(spanier) = "" Then
                ticker = ClearPercent(Trim(vticker(vticker.Length - 1)))
            Else
                ticker = Trim(spanier)
            End If

            For nf = 1 To numsecworks
                okupdatevalori = 0
                If onlydef Then
                    snf = pathdir & "\F" & Trim(Str(MSMaster2(nf).NumFile)) & ".dat"
                    sind = -1
                Else
                    snf = " "
                    sind = 0
                End If

                ' A security is imported only if its cleaned issue name is among the chosen names.
                ' The search stops at the first match.
                If selwindow Then
                    okattivo = 0
                    For i = 1 To numtitMS
                        ' v_seltit is zero-based while i starts at 1.
                        If v_seltit(i - 1) = ClearNPC(MSMaster2(nf).NomeTitolo) Then
                            okattivo = -1
                            Exit For
                        End If
                    Next i
                End If

                If okattivo Or Not selwindow Then

                    rntitolo = 0
                    Dim dbExeCmd As New OleDbCommand
                    dbExeCmd.Connection = DBConnessione2
                    dbExeCmd.CommandType = CommandType.Text
                    cmdsql = "SELECT RN FROM Titoli WHERE Ticker" & Trim(Str(nticker)) & "=? "
                    dbExeCmd.CommandText = cmdsql
                    dbExeCmd.Parameters.AddWithValue("@Ticker", Trim(ClearNPC(MSMaster2(nf).Ticker)))
                    Dim objAdapt As New OleDbDataAdapter
                    objAdapt.SelectCommand = dbExeCmd
                    Dim dbDataSet As New DataSet
                    objAdapt.Fill(dbDataSet)
                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                        rntitolo = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                        If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                        okupdateticker = -1
                    End If
                    dbDataSet = Nothing
                    objAdapt = Nothing
                    dbExeCmd = Nothing
                    '
                    If rntitolo = 0 Then
                        If creatit Then
                            sticker = Trim(ClearPercent(ClearNPC(MSMaster2(nf).Ticker))) & ".MI"
                            cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker" & Trim(Str(nticker)) & ", TipoMetastock, FileMetastock, Ticker3) VALUES (%s, %s, %s, %s, %b, %s, %s) "
                            Call SetParSQL(cmdsql, New String() {Trim(ClearPercent(ClearNPC(MSMaster2(nf).NomeTitolo))), stitle, ticker, Trim(ClearPercent(ClearNPC(MSMaster2(nf).Ticker))), sind, snf, sticker})
                            Dim dbCmdIns As New OleDbCommand
                            With dbCmdIns
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                Err.Clear()
                                .ExecuteNonQuery()
                            End With
                            dbCmdIns = Nothing
                            '
                            Dim dbExeCmd2 As New OleDbCommand
                            dbExeCmd2.Connection = DBConnessione2
                            dbExeCmd2.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                            dbExeCmd2.CommandText = cmdsql
                            Dim objAdapt2 As New OleDbDataAdapter
                            objAdapt2.SelectCommand = dbExeCmd2
                            Dim dbDataSet2 As New DataSet
                            objAdapt2.Fill(dbDataSet2)
                            If dbDataSet2.Tables(0).Rows.Count > 0 And Err.Number = 0 Then
                                rntitolo = CLng(dbDataSet2.Tables(0).Rows(0).Item(0))
                                If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                            End If
                            dbDataSet2 = Nothing
                            objAdapt2 = Nothing
                            dbExeCmd2 = Nothing
                            '
                            okupdateticker = -1
                            Call UpdateDefaultTitoli(rntitolo)
                        Else
                            okupdateticker = 0
                        End If
                    Else
                        If rntitolo <> 0 And PreferenzeGenerali.MetastockImportDescrizione <> 0 Then
                            cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                            Call SetParSQL(cmdsql, New String() {CheckBlankSQL(Trim(ClearPercent(ClearNPC(MSMaster2(nf).NomeTitolo)))), stitle, ticker, sind, snf, rntitolo})
                            Dim dbCmdIns As New OleDbCommand
                            With dbCmdIns
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            dbCmdIns = Nothing
                            '
                        End If
                        okupdateticker = -1
                    End If

                    If stopaggstor Then
                        frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                        Exit For
                    End If

                    If okupdateticker And rntitolo <> 0 And onlydef = 0 Then 'caricamento base dati

                        frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(nf).NomeTitolo)
                        Application.DoEvents()

                        ' A security that is not daily or has fewer than five fields returns 0
                        ' here and gets only its Titoli row.
                        tmpmaxrec = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(nf).NumFile)) & ".dat", MSMaster2(nf).NumCampi, MSMaster2(nf).Periodo, 0)
                        Application.DoEvents()

                        If tmpmaxrec Then

                            If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit Then
                                If IsDate(MSDati2(1).Data) Then
                                    rnvalore = 0
                                    dbExeCmd = New OleDbCommand
                                    dbExeCmd.Connection = DBConnessione2
                                    dbExeCmd.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(1).Data})
                                    dbExeCmd.CommandText = cmdsql
                                    objAdapt = New OleDbDataAdapter
                                    objAdapt.SelectCommand = dbExeCmd
                                    dbDataSet = New DataSet
                                    objAdapt.Fill(dbDataSet)
                                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                                        If Format(dbDataSet.Tables(0).Rows(0).Item(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                            okupdatevalori = -1
                                            vdivtot = 1
                                            If MSDati2(1).Close <> 0 Then vdivtot = dbDataSet.Tables(0).Rows(0).Item(1) / MSDati2(1).Close
                                            Call SplitGrafico(rntitolo, vdivtot)
                                        Else
                                            okupdatevalori = 0
                                        End If
                                    Else
                                        okupdatevalori = -1
                                    End If
                                    dbDataSet = Nothing
                                    objAdapt = Nothing
                                    dbExeCmd = Nothing
                                Else
                                    okupdatevalori = 0
                                End If
                            Else
                                okupdatevalori = 0
                            End If

                            If onlyupd = 0 Or okupdatevalori Then 'caricamento base dati
                                ' The record loop uses i because nf is the outer security index
                                ' and must not change inside it.
                                For i = 1 To (tmpmaxrec - 1)
                                    If stopaggstor Then
                                        frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                        Exit For
                                    End If

                                    If IsDate(MSDati2(i).Data) Then
                                        rnvalore = 0
                                        dbExeCmd = New OleDbCommand
                                        dbExeCmd.Connection = DBConnessione2
                                        dbExeCmd.CommandType = CommandType.Text
                                        cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data})
                                        dbExeCmd.CommandText = cmdsql
                                        objAdapt = New OleDbDataAdapter
                                        objAdapt.SelectCommand = dbExeCmd
                                        dbDataSet = New DataSet
                                        objAdapt.Fill(dbDataSet)
                                        If dbDataSet.Tables(0).Rows.Count > 0 Then
                                            rnvalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                            vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                        End If
                                        dbDataSet = Nothing
                                        objAdapt = Nothing
                                        dbExeCmd = Nothing
                                        '
                                        If rnvalore = 0 Then ' (data non trovata: crea)
                                            If i = 1 Then
                                                vdiv = 0
                                            Else
                                                If MSDati2(i - 1).Close = 0 Then
                                                    vdiv = 0
                                                Else
                                                    vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                                End If
                                            End If
                                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                            Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data, MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv})
                                            Dim dbCmdIns As New OleDbCommand
                                            With dbCmdIns
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            dbCmdIns = Nothing
                                            '
                                        ElseIf rnvalore <> 0 Then ' (data trovata: aggiorna)
                                            If i = 1 Then
                                            Else
                                                If MSDati2(i - 1).Close <> 0 Then vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                            End If
                                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                            Call SetParSQL(cmdsql, New String() {MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv, rnvalore})
                                            Dim dbCmdupd As New OleDbCommand
                                            With dbCmdupd
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            dbCmdupd = Nothing
                                            '
                                        End If
                                    End If
                                Next i
                            Else
                                If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < tmpmaxrec - 1 Then
                                    tmplastrec = tmpmaxrec - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                                Else
                                    tmplastrec = 1
                                End If
                                For i = tmplastrec To (tmpmaxrec - 1)
                                    If IsDate(MSDati2(i).Data) Then
                                        rnvalore = 0
                                        dbExeCmd = New OleDbCommand
                                        dbExeCmd.Connection = DBConnessione2
                                        dbExeCmd.CommandType = CommandType.Text
                                        cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data})
                                        dbExeCmd.CommandText = cmdsql
                                        objAdapt = New OleDbDataAdapter
                                        objAdapt.SelectCommand = dbExeCmd
                                        dbDataSet = New DataSet
                                        objAdapt.Fill(dbDataSet)
                                        If dbDataSet.Tables(0).Rows.Count > 0 Then
                                            rnvalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                            vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                        End If
                                        dbDataSet = Nothing
                                        objAdapt = Nothing
                                        dbExeCmd = Nothing
                                        '
                                        If rnvalore = 0 Then ' (data non trovata: crea)
                                            If i = 1 Then
                                                vdiv = 0
                                            Else
                                                If MSDati2(i - 1).Close = 0 Then
                                                    vdiv = 0
                                                Else
                                                    vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                                End If
                                            End If
                                            cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                            Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data, MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv})
                                            Dim dbCmdIns As New OleDbCommand
                                            With dbCmdIns
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            dbCmdIns = Nothing
                                            '
                                        ElseIf rnvalore <> 0 Then ' (data trovata: aggiorna)
                                            If i = 1 Then
                                            Else
                                                If MSDati2(i - 1).Close <> 0 Then vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                            End If
                                            cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                            Call SetParSQL(cmdsql, New String() {MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv, rnvalore})
                                            Dim dbCmdupd As New OleDbCommand
                                            With dbCmdupd
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            dbCmdupd = Nothing
                                            '
                                        End If
                                    End If
                                Next i
                            End If

                        End If

                    End If

                End If

            Next

        Else
            ImportaDirMSOld = 0
        End If

    End Function

#Region ""
    '   I valori numerici nei dati Metastock sono dei tipi di dati speciali a 4 byte che possiamo
    '   chiamare "Dati Reali" (REAL - notare che qui non si tratta di dati floating point). Di
    '   solito essendoci equivalenti come i tipi floating point, long etc., sono stati denominati
    '   coi termini Metastock reali. Un modo conveniente per visualizzarli e modificarli è usare
    '   il comando MBF di conversione (CVSMBF - Converti Single in Formato Binario Microsoft -
    '   per convertire dal formato binario Microsoft in floating data)
    '
    'Per accedere ai files dati Metastock sono previste due tecniche:
    '*** 1 *** VB - Lettura Sequenziale
    '   Aprire:
    '       Open "pathname/filename.dat" For Binary Access Read As #1
    '   I primi 28 bytes sul file F#.DAT sono sempre l'header dei dati (data header), contenente
    '   le informazioni sugli spazi liberi dati. Poiché questi 28 bytes iniziali non possono
    '   essere "letti" come informazioni dati (sequentially), devesi leggere per primo tutto
    '   il blocco di header. I primi due bytes dicono quanti bytes sono allocati per i dati, e
    '   questo è un numero intero a due-bytes (Integer). In VB l'intero è un tipo di variabile
    '   "short", che è esso stesso un numero a due-bytes.
    '   Il codice che segue mostra come leggere questo dato e quindi leggere il blocco di header:
    '
    '   Dim testata As Integer
    '   Get #1, , testata
    '   Get #1, , testata71    [in questo caso testata71 è il nome della struttura creata che
    '                              contiene i vari campi previsti dal blocco di header]
    '
    '   Dopo avere letto il blocco di header, il puntatore del file non è posizionato sul primo
    '   record di dati, ossia per la lettura dei dati sequenziali non si deve fare una ulteriore
    '   chiamata alla posizione esplicita (Seek #1, 1) essendo quella posizione dove è già
    '   posizionato il puntatore del file.
    '   La struttura dei dati "prezzo" è applicabile al file intero in modo ripetitivo fino a che
    '   non si arriva al campo della data. Si noti che adesso la data del valore più aggiornato
    '   carica nelle aree di allocazione dati, in altre parole, tutti i file dati Metastock sono
    '   strutturati con i valori dati più recenti all'inizio e quelli più vecchi alla fine. Un
    '   modo molto comodo per gestire questa struttura è tramite i Tipi Definiti dall'Utente
    '   UDTs (User Defined Types) - rif situati in mmuser.bas. Questo è quanto succede quando
    '   un file usa tutti i 7 campi dati Metastock - data, open, high, low, close, volume, and
    '   open interest (ossia al file completo):
    '
    '   Type datistat
    '      date1 As Byte
    '      date2 As Byte
    '      date3 As Byte
    '      date4 As Byte
    '      open1 As Byte
    '      open2 As Byte
    '      open3 As Byte
    '      open4 As Byte
    '      high1 As Byte
    '      high2 As Byte
    '      high3 As Byte
    '      high4 As Byte
    '      low1 As Byte
    '      low2 As Byte
    '      low3 As Byte
    '      low4 As Byte
    '      close1 As Byte
    '      close2 As Byte
    '      close3 As Byte
    '      close4 As Byte
    '      volume1 As Byte
    '      volume2 As Byte
    '      volume3 As Byte
    '      volume4 As Byte
    '      op_int1 As Byte
    '      op_int2 As Byte
    '      op_int3 As Byte
    '      op_int4 As Byte
    '   End Type
    '
    '   Dim datistat() As datistat
    '
    '   Dopo avere letto il blocco header, la struttura di lettura dei dati "price" può essere
    '   reiterata per intero fino a quando non si arriva alla fine del file. Ogni iterazione
    '   ha la struttura ora riportata su come leggere l'intero blocco di struttura dati:
    '
    '   Dim nf As Integer
    '   For nf = 1 To MSDati1.last_rec - 1
    '      Get #1, , datistat(nf)
    '   Next nf
    '
    '   Si notino le seguenti problematiche o limitazioni di questa soluzione:
    '   (1) Il led LPT continua ad accendersi e a spegnersi anche durante le operazioni I/O
    '   (2) Si deve sapere a priori quanti campi sono allocati; se si tenta di leggere un
    '       numero di campi superiore o inferiore al numero reale, non si può che ottenere
    '       una lettura assolutamente errata.
    '
    '*** 2 *** VB - Accesso Randomico
    '   Questo metodo provvede a dati in posizioni specifiche, di solito "record" di posizione
    '   passati (previous record locations), normalmente calcolati da formule esterne.
    '   Lo scopo è accedere randomicamente ad ogni singola posizione del file dati.
    '   Un buon esempio di questo processo è nel Tool MfST - Metastock Files Statistic, e in
    '   particolare nella funzione HuntDate, che cerca di trovare la data all'interno del file.
    '   La prima sub-funzione assegna a DsN ...
    '       DsN = (Date - FData) \ (FDates * OneSecond)
    '   e quindi salta dati-file in DsN, FIndex ...
    '       DatFl.Seek MsListFlb(FIndex).DatList(DsN)
    '
    '   Una volta che la posizione del dato è nota, questo deve essere letto dal file.
    '   Il tipo di codice sorgente usato per questo passo, spesso illustra la flessibilità
    '   di VB, mentre più commenti brevi consigliano un modo più semplice per effettuare una
    '   operazione. Come esempio la funzione HuntDate chiama una simbolica funzione della
    '   subroutine GetCS: GetCS(DsN, ReadClose, Result, DataFl)
    '   Funzione translation in pratica ...
    '       Get #DatFl, (ReadClose - 1) * Record_Length + Scale1, Result
    '
    '   Si noti che si sta usando alcune variabili textbooks locali per facilitare il riferimento
    '   della soluzione:
    '       Get #DatFl         'Datafile - il canale file su cui stiamo leggendo
    '       (ReadClose - 1)    'Record = Record_Length*(ReadClose-1) è il totale dei bytes dati
    '                          'all'inizio (iniziale) al dato e dal nostro riferimento saltando
    '                          'alla divisione del dato
    '       * Record_Length    'dalLa divisione del dato a Scale1, è una lunghezza di un record
    '                          'di campo binario per questo dato
    '       + Scale1           'Scale1 è un valore-campista (ossia un valore di offset) per il
    '                          'campo dato "End of Day" (in altre parole, il valore dell'offset
    '                          'in bytes tra le parti dati, è in termini reali, un sottodominio
    '                          'in questo caso fissato pari a 28
    '       , Result           'Risultato è il campo dato 'gettati dal file
#End Region

    ''' <summary>
    ''' This returns the text after the nlev-th backslash counted from the end, with each backslash
    ''' passed before that turned into a space. "C:\Dati\ETF" with nlev 1 gives "ETF", and with nlev
    ''' 2 gives "Dati ETF". A path that ends in a backslash gives "" for nlev 1.
    ''' </summary>
    Function PartPathMS(ByRef sdato As String, ByRef nlev As Short) As String
        Dim i As Integer
        Dim carsol As Char
        Dim ncarts As Integer
        On Error Resume Next
        PartPathMS = ""
        ncarts = 0
        For i = Len(sdato) To 1 Step -1
            carsol = Mid(sdato, i, 1)
            If carsol = "\" Then
                ncarts = ncarts + 1
                If ncarts = nlev Then
                    Exit For
                End If
                PartPathMS = " " & PartPathMS
            Else
                PartPathMS = carsol & PartPathMS
            End If
        Next i
    End Function

    ''' <summary>
    ''' This decodes a two-byte little-endian signed count. Bytes FF FF give -1, and counts above
    ''' 32767 come back negative. Any argument whose length is not exactly 2 returns
    ''' Integer.MinValue, which lies outside the Short range, so it cannot be a decoded count.
    ''' </summary>
    Public Function CVI(ByRef Argument As String) As Integer
        Dim ReturnBuff As Short
        CVI = Integer.MinValue
        If Len(Argument) <> 2 Then Exit Function
        Call CopyMemoryCVI(ReturnBuff, Argument, 2)
        CVI = ReturnBuff
    End Function

    'File Master (Master)
    Function ScanDirMS(ByVal pathdir As String, ByVal numlev As Integer, ByVal nticker As Integer, ByVal sdata As String, ByVal sprezzo As String) As Short
        Dim tmptoread As Integer
        Dim tmpmaxrec As Integer
        Dim tmplastrec As Integer
        Dim rirec As Integer
        Dim nf As Integer
        Dim i As Integer
        Dim snf As String
        Dim mdata As String
        Dim mopen As String
        Dim mhi As String
        Dim mlo As String
        Dim mclse As String
        Dim mfv As String
        Dim mfoi As String
        Dim vdivsplit As Single
        Dim vdiv As Single
        Dim rninstallazione As Long
        Dim rntitolo As Long
        Dim rivalore As Long
        Dim sticker As String
        Dim okupdate As Integer
        Dim oldlastdate As String
        Dim oldlasttit As String
        Dim oldlastdett As String
        Dim vok() As Integer
        On Error Resume Next

        ScanDirMS = ListaTitoliMS(pathdir, 0)

        If ScanDirMS <> 0 And oktrovatoms = 0 Then

            For nf = 1 To ScanDirMS
                If stopaggstor Then
                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                    Exit For
                End If
                frmMain.ToolStripStatusLabel.Text = "Scansione Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(nf).NomeTitolo)
                Application.DoEvents()
                tmpmaxrec = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(nf).NumFile)) & ".dat", MSMaster2(nf).NumCampi, MSMaster2(nf).Periodo, 0)
                Application.DoEvents()
                If tmpmaxrec Then
                    ' Records are scanned from the last slot back to the first. If a date appears
                    ' twice, the later slot is the one that matches.
                    For i = tmpmaxrec - 1 To 1 Step -1
                        If stopaggstor Then
                            frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                            Exit For
                        End If

                        If IsDate(MSDati2(i).Data) Then
                            ' The match needs exact text. The date is formatted as dd/MM/yy, and
                            ' the close is Str text, which always uses a dot and drops trailing
                            ' zeros. A close of 12.5 matches "12.5" but not "12.50".
                            If (Format(MSDati2(i).Data, "dd/MM/yy") = sdata) And (Trim(Str(MSDati2(i).Close)) = Trim(sprezzo)) Then
                                oktrovatoms = -1
                                Exit For
                            End If
                        End If

                    Next i

                    ' Leaving here keeps nf on the matching security. The block below reads
                    ' MSMaster2(nf) and depends on that.
                    If oktrovatoms Then Exit For

                End If
            Next nf

            If oktrovatoms Then
                sticker = " "
                rivalore = 0
                rntitolo = 0
                Dim dbExeCmd As New OleDbCommand
                dbExeCmd.Connection = DBConnessione2
                dbExeCmd.CommandType = CommandType.Text
                cmdsql = "SELECT RN FROM Titoli WHERE Ticker1=? "
                dbExeCmd.CommandText = cmdsql
                ' Only Ticker1 is searched, whatever column the other import paths use.
                dbExeCmd.Parameters.AddWithValue("@Ticker1", Trim(ClearNPC(MSMaster2(nf).Ticker)))
                Dim objAdapt As New OleDbDataAdapter
                objAdapt.SelectCommand = dbExeCmd
                Dim dbDataSet As New DataSet
                objAdapt.Fill(dbDataSet)
                If dbDataSet.Tables(0).Rows.Count > 0 Then
                    rntitolo = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                    If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                End If
                dbDataSet = Nothing
                objAdapt = Nothing
                dbExeCmd = Nothing
                '
                If rntitolo = 0 Then
                    cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, TipoMetastock, FileMetastock) VALUES (%s, %s, %s, %s, %b, %s) "
                    Call SetParSQL(cmdsql, New String() {Trim(ClearPercent(ClearNPC(MSMaster2(nf).NomeTitolo))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), 1)), Trim(ClearPercent(ClearNPC(MSMaster2(nf).Ticker))), 0, " "})
                    Dim dbCmdIns As New OleDbCommand
                    With dbCmdIns
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        Err.Clear()
                        .ExecuteNonQuery()
                    End With
                    dbCmdIns = Nothing
                    '
                    Dim dbExeCmd2 As New OleDbCommand
                    dbExeCmd2.Connection = DBConnessione2
                    dbExeCmd2.CommandType = CommandType.Text
                    cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                    dbExeCmd2.CommandText = cmdsql
                    Dim objAdapt2 As New OleDbDataAdapter
                    objAdapt2.SelectCommand = dbExeCmd2
                    Dim dbDataSet2 As New DataSet
                    objAdapt2.Fill(dbDataSet2)
                    If dbDataSet2.Tables(0).Rows.Count > 0 And Err.Number = 0 Then
                        rntitolo = CLng(dbDataSet2.Tables(0).Rows(0).Item(0))
                        If rnprimotitolo = 0 Then rnprimotitolo = rntitolo
                    End If
                    dbDataSet2 = Nothing
                    objAdapt2 = Nothing
                    dbExeCmd2 = Nothing
                    '
                    Call UpdateDefaultTitoli(rntitolo)
                    fscegli = 0
                End If

                If rntitolo <> 0 And PreferenzeGenerali.MetastockImportDescrizione <> 0 Then
                    cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                    Call SetParSQL(cmdsql, New String() {CheckBlankSQL(Trim(ClearPercent(ClearNPC(MSMaster2(nf).NomeTitolo)))), "TITOLO", ClearPercent(PartPathMS(Trim(pathdir), 1)), 0, " ", rntitolo})
                    Dim dbCmdIns As New OleDbCommand
                    With dbCmdIns
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    dbCmdIns = Nothing
                    '
                    fscegli = 0
                End If

                If rntitolo <> 0 And PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                    frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(MSMaster2(nf).NomeTitolo)
                    Application.DoEvents()
                    tmpmaxrec = LeggiDatiMS(pathdir & "\F" & Trim(Str(MSMaster2(nf).NumFile)) & ".dat", MSMaster2(nf).NumCampi, MSMaster2(nf).Periodo, 0)
                    Application.DoEvents()
                    If tmpmaxrec Then

                        If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit Then
                            If IsDate(MSDati2(1).Data) Then
                                rivalore = 0
                                dbExeCmd = New OleDbCommand
                                dbExeCmd.Connection = DBConnessione2
                                dbExeCmd.CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(1).Data})
                                dbExeCmd.CommandText = cmdsql
                                objAdapt = New OleDbDataAdapter
                                objAdapt.SelectCommand = dbExeCmd
                                dbDataSet = New DataSet
                                objAdapt.Fill(dbDataSet)
                                If dbDataSet.Tables(0).Rows.Count > 0 Then
                                    ' Unlike the other paths, a mismatch here only forces a full
                                    ' reload. SplitGrafico is not called.
                                    If Format(dbDataSet.Tables(0).Rows(0).Item(1), "0.000") <> Format(MSDati2(1).Close, "0.000") Then
                                        okupdate = -1
                                    Else
                                        okupdate = 0
                                    End If
                                Else
                                    okupdate = -1
                                End If
                                dbDataSet = Nothing
                                objAdapt = Nothing
                                dbExeCmd = Nothing
                            Else
                                okupdate = 0
                            End If
                        Else
                            okupdate = 0
                        End If

                        ' The full-or-recent choice comes from the preference
                        ' MetastockImportaDatiRecenti, not from a parameter.
                        If PreferenzeGenerali.MetastockImportaDatiRecenti = 0 Or okupdate Then 'caricamento base dati
                            For i = 1 To (tmpmaxrec - 1)
                                If stopaggstor Then
                                    frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                    Exit For
                                End If

                                If IsDate(MSDati2(i).Data) Then
                                    rivalore = 0
                                    dbExeCmd = New OleDbCommand
                                    dbExeCmd.Connection = DBConnessione2
                                    dbExeCmd.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data})
                                    dbExeCmd.CommandText = cmdsql
                                    objAdapt = New OleDbDataAdapter
                                    objAdapt.SelectCommand = dbExeCmd
                                    dbDataSet = New DataSet
                                    objAdapt.Fill(dbDataSet)
                                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                                        rivalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                        vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                    End If
                                    dbDataSet = Nothing
                                    objAdapt = Nothing
                                    dbExeCmd = Nothing
                                    '
                                    If rivalore = 0 Then ' (data non trovata: crea)
                                        If i = 1 Then
                                            vdiv = 0
                                        Else
                                            If MSDati2(i - 1).Close = 0 Then
                                                vdiv = 0
                                            Else
                                                vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data, MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv})
                                        Dim dbCmdIns As New OleDbCommand
                                        With dbCmdIns
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdIns = Nothing
                                        '
                                    ElseIf rivalore <> 0 Then ' (data trovata: aggiorna)
                                        If i = 1 Then
                                        Else
                                            If MSDati2(i - 1).Close <> 0 Then vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                        End If
                                        cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                        Call SetParSQL(cmdsql, New String() {MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv, rivalore})
                                        Dim dbCmdupd As New OleDbCommand
                                        With dbCmdupd
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdupd = Nothing
                                        '
                                    End If
                                End If

                            Next i

                        Else
                            If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < tmpmaxrec - 1 Then
                                tmplastrec = tmpmaxrec - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                            Else
                                tmplastrec = 1
                            End If
                            For i = tmplastrec To (tmpmaxrec - 1)

                                If IsDate(MSDati2(i).Data) Then
                                    rivalore = 0
                                    dbExeCmd = New OleDbCommand
                                    dbExeCmd.Connection = DBConnessione2
                                    dbExeCmd.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                                    Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data})
                                    dbExeCmd.CommandText = cmdsql
                                    objAdapt = New OleDbDataAdapter
                                    objAdapt.SelectCommand = dbExeCmd
                                    dbDataSet = New DataSet
                                    objAdapt.Fill(dbDataSet)
                                    If dbDataSet.Tables(0).Rows.Count > 0 Then
                                        rivalore = CLng(dbDataSet.Tables(0).Rows(0).Item(0))
                                        vdiv = CSng(dbDataSet.Tables(0).Rows(0).Item(1))
                                    End If
                                    dbDataSet = Nothing
                                    objAdapt = Nothing
                                    dbExeCmd = Nothing
                                    '
                                    If rivalore = 0 Then ' (data non trovata: crea)
                                        If i = 1 Then
                                            vdiv = 0
                                        Else
                                            If MSDati2(i - 1).Close = 0 Then
                                                vdiv = 0
                                            Else
                                                vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                            End If
                                        End If
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        Call SetParSQL(cmdsql, New String() {rntitolo, MSDati2(i).Data, MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv})
                                        Dim dbCmdIns As New OleDbCommand
                                        With dbCmdIns
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdIns = Nothing
                                        '
                                    ElseIf rivalore <> 0 Then ' (data trovata: aggiorna)
                                        If i = 1 Then
                                        Else
                                            If MSDati2(i - 1).Close <> 0 Then vdiv = MSDati2(i).Close / MSDati2(i - 1).Close * 100 - 100
                                        End If
                                        cmdsql = "UPDATE Valori SET Apertura=%n, Minimo=%n, Massimo=%n, Chiusura=%n, Volume=%n, Differenza=%n WHERE RN=%n "
                                        Call SetParSQL(cmdsql, New String() {MSDati2(i).Open, MSDati2(i).low, MSDati2(i).high, MSDati2(i).Close, MSDati2(i).Volume, vdiv, rivalore})
                                        Dim dbCmdupd As New OleDbCommand
                                        With dbCmdupd
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        dbCmdupd = Nothing
                                        '
                                    End If
                                End If

                            Next i
                        End If

                    End If

                End If

                If PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                    frmMain.ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
                End If

                ' This hides the stop button and clears the stop flag for the next run.
                ' MMain.rntitolo receives the matched security's RN, or 0 if no row was found or
                ' created.
                frmMain.Interrompi.Visible = False
                stopaggstor = 0
                MMain.rntitolo = rntitolo

            End If

        Else
            ScanDirMS = 0
        End If

    End Function

End Module
