' Searches, with a genetic algorithm, for the pair of moving-average periods that gives the
' highest final capital when a crossover trading rule is simulated over the closing prices of one
' security read from the Valori table. A run starts in ricors_Click, which resets shared state and
' has InitTS load dates and closes into v_lb and v_fo. ElaboraGenetico then sizes the populations,
' seeds them within the bounds typed in the form, and repeats selection, crossover, mutation,
' reporting, evaluation and elitism for the set number of generations. Each candidate is scored by
' evaluate2, which rounds its two genes into ggmm1 and ggmm2, calls EquityLine, and stores strong
' results in DatiGenetico; calc_Click instead runs EquityLine once on the periods in the result
' boxes and lists each trade. The genera flag marks a running job: the loops yield with
' Application.DoEvents and stop when stopelab_Click clears it, and log text gathered in
' strcontenuto is written to a file at the end of ricors_Click.
Option Strict Off

Imports System.Data.OleDb

Public Class f_genetico
    ' GENETIC ALGORITHM PARAMETERS
    Private POPSIZE As Integer ' population size
    Private MAXGENS As Integer ' max. number of generations
    ''' <summary>
    ''' Forced to 2 in ElaboraGenetico, one gene per moving-average period, although each genotype
    ''' reserves four gene slots.
    ''' </summary>
    Private NVARS As Integer ' no. of problem variables
    Private PXOVER As Single ' probability of crossover
    Private PMUTATION As Single ' probability of mutation
    ''' <summary>
    ''' Stored with each DatiGenetico row as Iterazione; it is 0 while the initial population is
    ''' scored.
    ''' </summary>
    Private generation As Integer ' current generation no.
    ''' <summary>
    ''' Index found by keep_the_best; elitist tracks its own best index instead of this one.
    ''' </summary>
    Private cur_best As Integer ' best population member

    ''' <summary>
    ''' Position state of the EquityLine simulation: 0 before any trade, 1 while long, 2 after a
    ''' long is closed, which is an open short when chkFields0 is checked and no position otherwise.
    ''' </summary>
    Private ultimaoper As Integer
    ''' <summary>
    ''' Log text built up during a run; ricors_Click writes it to the log file at the end, while
    ''' calc_Click adds nothing to it.
    ''' </summary>
    Private strcontenuto As String

    ''' <summary>
    ''' Being a Structure, assignment copies the scalar fields, but gene, upper and lower are
    ''' arrays, so a plain copy shares them with the source; sselect clones gene for that reason.
    ''' The arrays are sized with upper bound 3 in ElaboraGenetico and calc_Click.
    ''' </summary>
    Private Structure genotype ' genotype (GT), a member of the population
        Dim gene() As Double ' a string of variables
        Dim fitness As Double ' GT's fitness
        Dim upper() As Double ' variables' upper bound
        Dim lower() As Double ' variables' lower bound
        Dim rfitness As Double ' GT's relative fitness
        Dim cfitness As Double ' GT's cumulative fitness
    End Structure


    ''' <summary>
    ''' Scratch copy that StampaPop sorts, so population itself keeps its order.
    ''' </summary>
    Private v_pop() As genotype
    ''' <summary>
    ''' Slots 0 to POPSIZE - 1 are the live members; slot POPSIZE keeps the best genes and fitness
    ''' found so far, written by keep_the_best and elitist and read by report and the final output.
    ''' </summary>
    Private population() As genotype ' population
    ''' <summary>
    ''' Target of roulette selection in sselect before the chosen members are copied back.
    ''' </summary>
    Private newpopulation() As genotype ' new population;
    ' replaces the old generation
    Private dataini As Object
    Private datafin As Object

    ''' <summary>
    ''' capital1 is the starting capital from t_capitale; capital2 is the running capital inside
    ''' EquityLine and becomes its result.
    ''' </summary>
    Private capital1 As Single
    Private capital2 As Single
    ''' <summary>
    ''' These four are only set to 0 in this form; calc_Click adds them to the periods when checking
    ''' for all-zero input.
    ''' </summary>
    Private basersi As Integer
    Private sogliarsi As Integer
    Private baseroc As Integer
    Private ggmmroc As Integer
    ''' <summary>
    ''' Periods, in days, of the two exponential averages EquityLine builds; under Option Strict Off
    ''' assigning a Double gene rounds it, so a gene of 12.6 becomes a period of 13.
    ''' </summary>
    Private ggmm1 As Integer
    Private ggmm2 As Integer
    Private ggmmtmp As Integer
    ''' <summary>
    ''' Temporary for swapping the two genes in evaluate2.
    ''' </summary>
    Private ggmmtmpd As Double
    ''' <summary>
    ''' Number of price rows loaded by InitTS, which is the number of days simulated.
    ''' </summary>
    Private ngiorni As Integer
    Private dtora As Object

    ''' <summary>
    ''' Nonzero while a run or a single calculation is in progress; loops test it after DoEvents so
    ''' stopelab_Click can end them.
    ''' </summary>
    Private genera As Integer
    ''' <summary>
    ''' Date of the run, part of the key used to look up and insert DatiGenetico rows.
    ''' </summary>
    Private dataorainit As Object
    ''' <summary>
    ''' Text naming the run settings, built in ElaboraGenetico and also part of the DatiGenetico
    ''' key.
    ''' </summary>
    Private descrelab As String
    ''' <summary>
    ''' Per-day series filled by InitTS and EquityLine: v_lb holds dates, v_fo closes, v_rocm and
    ''' v_rsi the averages with periods ggmm1 and ggmm2.
    ''' </summary>
    Private v_lb() As Object
    Private v_fo() As Single
    Private v_rsi() As Single
    Private v_roc() As Single
    Private v_rocm() As Single
    ''' <summary>
    ''' Running threshold for storing candidates in DatiGenetico; reset to 0 at each ricors_Click.
    ''' </summary>
    Private valmaxfit As Single

    ''' <summary>
    ''' True only in calc_Click; makes EquityLine list each trade and the summary statistics in
    ''' listr.
    ''' </summary>
    Private calcolosingolo As Integer
    ''' <summary>
    ''' EquityLine declares a local valbar of its own, so the percentages it computes do not reach
    ''' this field.
    ''' </summary>
    Private valbar As Single

    ''' <summary>
    ''' Security settings read in the Load handler; EquityLine takes the commission amounts and the
    ''' cumulative flag from here.
    ''' </summary>
    Private ParametriATT As StructParamAT


    ''' <summary>
    ''' Closing is only allowed when no run is active.
    ''' </summary>
    Private Sub uscita_Click(sender As Object, e As EventArgs) Handles uscita.Click
        If Not genera Then Me.Close()
    End Sub

    ''' <summary>
    ''' Gene 0 is seeded uniformly between t_parlb4 and t_parub4 and every later gene between
    ''' t_parlb5 and t_parub5; the bounds are stored in each member so mutate can reuse them.
    ''' newpopulation is zeroed, and only the fitness fields of the best slot are reset, so
    ''' keep_the_best starts comparing against 0.
    ''' </summary>
    Private Sub initialize()
        Dim i As Integer, j As Integer
        Dim lbound As Double, ubound As Double

        For j = 0 To NVARS - 1 ' initialize variables within bounds
            If j = 0 Then
                lbound = Val(t_parlb4.Text)
                ubound = Val(t_parub4.Text)
            Else
                lbound = Val(t_parlb5.Text)
                ubound = Val(t_parub5.Text)
            End If
            For i = 0 To POPSIZE - 1
                newpopulation(i).fitness = 0
                newpopulation(i).rfitness = 0
                newpopulation(i).cfitness = 0
                newpopulation(i).gene(j) = 0
                newpopulation(i).lower(j) = 0
                newpopulation(i).upper(j) = 0
                population(i).fitness = 0
                population(i).rfitness = 0
                population(i).cfitness = 0
                population(i).lower(j) = lbound
                population(i).upper(j) = ubound
                population(i).gene(j) = randval(population(i).lower(j), population(i).upper(j))
            Next i
        Next j
        population(POPSIZE).fitness = 0
        population(POPSIZE).rfitness = 0
        population(POPSIZE).cfitness = 0
        newpopulation(POPSIZE).fitness = 0
        newpopulation(POPSIZE).rfitness = 0
        newpopulation(POPSIZE).cfitness = 0
    End Sub

    ''' <summary>
    ''' Uniform value from low up to but not including high, since Rnd is below 1; for example low
    ''' 5, high 50 and Rnd 0.2 give 5 + 0.2 × 45 = 14.
    ''' </summary>
    Private Function randval(ByVal low As Double, ByVal high As Double) As Double
        Dim val As Double

        val = (Rnd() * (high - low)) + low
        Return val
    End Function

    ''' <summary>
    ''' Scores a member as the plain sum of its genes, copied into x shifted up by one index; slots
    ''' of x beyond NVARS are never written and stay 0.
    ''' </summary>
    Private Sub evaluate()
        Dim i, mem As Integer
        Dim x(4) As Double

        For mem = 0 To POPSIZE - 1
            For i = 0 To NVARS - 1
                x(i + 1) = population(mem).gene(i)
            Next i

            population(mem).fitness = x(1) + x(2) + x(3) + x(4)
        Next mem
    End Sub

    ''' <summary>
    ''' Scores each member by simulating the trading rule on its rounded genes and records strong
    ''' results in DatiGenetico. genera is checked once per member, so a stop takes effect between
    ''' two simulations.
    ''' </summary>
    Private Sub evaluate2()
        Dim mem As Integer
        Dim cmd As OleDbCommand
        Dim dataadapter As OleDbDataAdapter
        Dim dataset As DataSet

        For mem = 0 To POPSIZE - 1

            If Not genera Then Exit Sub
            ' Keeps the shorter period in gene 0, so (30, 10) and (10, 30) become the same
            ' candidate (10, 30) before it is scored and stored.
            If population(mem).gene(0) > population(mem).gene(1) Then
                ggmmtmpd = population(mem).gene(0)
                population(mem).gene(0) = population(mem).gene(1)
                population(mem).gene(1) = ggmmtmpd
            End If

            ' EquityLine takes no arguments and reads the periods from these fields, so they must
            ' be set before the call.
            ggmm1 = population(mem).gene(0)
            ggmm2 = population(mem).gene(1)

            population(mem).fitness = EquityLine()

            ' Stores candidates within 10% of the threshold and moves the threshold to this
            ' fitness; with threshold 1000 and fitness 950, 950 > 900, so the pair is stored and
            ' the threshold becomes 950.
            If population(mem).fitness > (valmaxfit * 9 / 10) Then
                valmaxfit = population(mem).fitness

                cmd = New OleDbCommand
                cmd.Connection = DBConnessione2
                cmd.CommandType = CommandType.Text

                ' The lookup matches security, run date, settings text and period pair, so a pair
                ' met again during the same run is inserted only once.
                cmdsql = "SELECT * FROM DatiGenetico WHERE RNTitolo=%n AND TipoTSPr=0 AND DataElaborazione=%d AND Descrizione=%s AND TSPrGGMediaM1=%n AND TSPrGGMediaM2=%n "
                SetParSQL(cmdsql, rntitolo, dataorainit, descrelab, CInt(population(mem).gene(0)), CInt(population(mem).gene(1)))
                cmd.CommandText = cmdsql

                dataadapter = New OleDbDataAdapter
                dataadapter.SelectCommand = cmd

                dataset = New DataSet
                dataadapter.Fill(dataset)
                ' Only a new combination is inserted; the row also records the generation number
                ' and the fitness.
                If dataset.Tables(0).Rows.Count = 0 Then
                    dataset = Nothing
                    dataadapter = Nothing
                    cmd = Nothing

                    cmdsql = "INSERT INTO DatiGenetico (RNTitolo, TipoTSPr, DataElaborazione, Descrizione,Iterazione, Fitness, TSPrGGMediaM1, TSPrGGMediaM2) VALUES (%n, 0, %d, %s, %n, %n, %n, %n) "
                    SetParSQL(cmdsql, rntitolo, dataorainit, descrelab, generation, population(mem).fitness, CInt(population(mem).gene(0)), CInt(population(mem).gene(1)))

                    cmd = New OleDbCommand
                    With cmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    cmd = Nothing
                End If

                dataset = Nothing
                dataadapter = Nothing
                cmd = Nothing

            End If

            ' Lets the form repaint and lets stopelab_Click run between members.
            Application.DoEvents()
        Next mem
    End Sub

    ''' <summary>
    ''' Finds the highest fitness above the value held in slot POPSIZE and copies that member's
    ''' genes there. It is called once after the first evaluation, when the slot's fitness is still
    ''' 0 from initialize; if no member exceeds it, cur_best stays 0 and member 0's genes are copied
    ''' with the fitness unchanged.
    ''' </summary>
    Private Sub keep_the_best()
        Dim mem, i As Integer

        cur_best = 0
        For mem = 0 To POPSIZE - 1
            If population(mem).fitness > population(POPSIZE).fitness Then
                cur_best = mem
                population(POPSIZE).fitness = population(mem).fitness
            End If
        Next mem

        For i = 0 To NVARS - 1
            population(POPSIZE).gene(i) = population(cur_best).gene(i)
        Next i
    End Sub

    ''' <summary>
    ''' Finds the best and worst members of the freshly evaluated population by comparing
    ''' neighbours, then either stores the best in slot POPSIZE or, when this generation fell below
    ''' the stored best, overwrites the worst member with the stored genes and fitness, so the
    ''' stored best is present in the population before the next selection.
    ''' </summary>
    Private Sub elitist()
        Dim best As Double = 0
        Dim worst As Double = 0
        Dim best_mem As Integer = 0
        Dim worst_mem As Integer = 0
        Dim i As Integer

        best = population(0).fitness
        worst = population(0).fitness

        ' Each neighbouring pair updates best from the larger value and worst from the smaller;
        ' ties use >= and <=, so a later equal value takes the index, e.g. fitness 5, 9, 9 gives
        ' best_mem 2.
        For i = 0 To POPSIZE - 2
            If population(i).fitness > population(i + 1).fitness Then

                If population(i).fitness >= best Then
                    best = population(i).fitness
                    best_mem = i
                End If

                If population(i + 1).fitness <= worst Then
                    worst = population(i + 1).fitness
                    worst_mem = i + 1
                End If
            Else
                If population(i).fitness <= worst Then
                    worst = population(i).fitness
                    worst_mem = i
                End If

                If population(i + 1).fitness >= best Then
                    best = population(i + 1).fitness
                    best_mem = i + 1
                End If
            End If
        Next i

        ' if best individual from the new population is better than
        ' the best individual from the previous population, then
        ' copy the best from the new population; else replace the
        ' worst individual from the current population with the
        ' best one from the previous generation
        If best >= population(POPSIZE).fitness Then
            For i = 0 To NVARS - 1
                population(POPSIZE).gene(i) = population(best_mem).gene(i)
                population(POPSIZE).fitness = population(best_mem).fitness
            Next i
        Else
            For i = 0 To NVARS - 1
                population(worst_mem).gene(i) = population(POPSIZE).gene(i)
                population(worst_mem).fitness = population(POPSIZE).fitness
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Roulette-wheel selection: each member's chance of being copied into newpopulation is its
    ''' share of the total fitness, then the chosen copies replace population. Fitness values are
    ''' used as they are, so the shares form a proper wheel only when all of them are positive.
    ''' </summary>
    Private Sub sselect()
        Dim j As Integer, i As Integer
        Dim sum As Double
        Dim actual As Double
        Dim cumulative As Double = 0.0
        sum = 0.0
        For j = 0 To POPSIZE - 1
            sum = sum + population(j).fitness
        Next j
        ' calculate relative fitness
        For j = 0 To POPSIZE - 1
            ' Example: fitness 100, 300 and 600 give shares 0.1, 0.3 and 0.6 and cumulative values
            ' 0.1, 0.4 and 1.0.
            population(j).rfitness = population(j).fitness / sum
        Next j
        ' calculate cumulative fitness
        population(0).cfitness = population(0).rfitness
        For j = 1 To POPSIZE - 1
            population(j).cfitness = population(j - 1).cfitness + population(j).rfitness
        Next j
        ' finally do the selection
        For i = 0 To POPSIZE - 1
            ' With those values a draw of 0.55 lies in [0.4, 1.0) and picks member 2, and a draw
            ' below 0.1 picks member 0; a draw that matches no interval leaves slot i as it was.
            actual = Rnd()
            If actual < population(0).cfitness Then
                newpopulation(i) = population(0)
            Else
                For j = 0 To POPSIZE - 1
                    If actual >= population(j).cfitness And actual < population(j + 1).cfitness Then
                        newpopulation(i) = population(j + 1)
                    End If
                Next j
            End If
        Next i
        ' copy new population back into old one
        For i = 0 To POPSIZE - 1
            ' The structure copy shares its gene array with newpopulation and with any other slot
            ' that picked the same parent, so the clone gives each member its own genes before
            ' crossover and mutate change them in place.
            population(i) = newpopulation(i)
            population(i).gene = CType(newpopulation(i).gene.Clone(), Double())
        Next i
    End Sub

    ''' <summary>
    ''' Loads the closes of security rntitolo between dataini and datafin, ordered by date, into
    ''' v_lb and v_fo and sets ngiorni to the row count. Dates are written as #MM/dd/yyyy# literals,
    ''' the form Access SQL expects.
    ''' </summary>
    Private Sub InitTS()
        cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
        cmdsql += "WHERE Valori.Data>=#" & Format(dataini, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(datafin, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data "

        Dim cmd As New OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        Dim dataadapter As New OleDbDataAdapter
        dataadapter.SelectCommand = cmd

        Dim dataset As New DataSet
        dataadapter.Fill(dataset)

        If dataset.Tables(0).Rows.Count > 0 Then
            ' The requested dates are replaced by the first and last dates actually present, and
            ' the description and log show those. On an empty range v_fo is cleared, so the run is
            ' skipped instead of using a series from an earlier call.
            dataini = dataset.Tables(0).Rows(0).Item(0)
            datafin = dataset.Tables(0).Rows(dataset.Tables(0).Rows.Count - 1).Item(0)
            ngiorni = dataset.Tables(0).Rows.Count
            ' Arrays get ngiorni + 1 slots, upper bound ngiorni; only indices 0 to ngiorni - 1 are
            ' filled and simulated.
            ReDim v_lb(ngiorni)
            ReDim v_fo(ngiorni)
            ReDim v_rsi(ngiorni)
            ReDim v_roc(ngiorni)
            ReDim v_rocm(ngiorni)

            Dim row As DataRow
            Dim I As Integer = 0
            For Each row In dataset.Tables(0).Rows
                v_lb(I) = row.Item("Data")
                v_fo(I) = row.Item("Chiusura")
                I = I + 1
            Next
        Else
            v_fo = Nothing
        End If
        dataset = Nothing
        dataadapter = Nothing
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Each member joins with probability PXOVER, and every second chosen member is crossed with
    ''' the one chosen before it; choices 2, 5 and 7 cross 2 with 5 and leave 7 unpaired.
    ''' </summary>
    Private Sub crossover()
        Dim one As Integer
        Dim first As Integer = 0
        Dim mem As Integer
        Dim x As Double

        For mem = 0 To POPSIZE - 1
            x = Rnd()
            If x < PXOVER Then
                first = first + 1
                If first Mod 2 = 0 Then
                    Xover(one, mem)
                Else
                    one = mem
                End If
            End If
        Next mem
    End Sub

    ''' <summary>
    ''' One-point crossover: the genes before point are exchanged between the two members. With
    ''' NVARS = 2 the point is 1, so the pair swaps gene 0 and keeps gene 1, e.g. (10, 40) and (20,
    ''' 60) become (20, 40) and (10, 60).
    ''' </summary>
    Private Sub Xover(ByVal one As Integer, ByVal two As Integer)
        Dim i, point As Integer
        If NVARS > 1 Then
            If NVARS = 2 Then
                point = 1
            Else
                point = Rnd() Mod (NVARS - 1) + 1
            End If
            For i = 0 To point - 1
                swap(population(one).gene(i), population(two).gene(i))
            Next i
        End If
    End Sub

    Private Sub swap(ByRef X As Double, ByRef Y As Double)
        Dim temp As Double = X
        X = Y
        Y = temp
    End Sub

    ''' <summary>
    ''' Each gene of each live member is redrawn within its stored bounds with probability
    ''' PMUTATION, independently of the others; the best slot at POPSIZE is not touched.
    ''' </summary>
    Private Sub mutate()
        Dim i, j As Integer
        Dim lbound, hbound As Double
        Dim x As Double

        For i = 0 To POPSIZE - 1
            For j = 0 To NVARS - 1
                x = Rnd()
                If x < PMUTATION Then
                    lbound = population(i).lower(j)
                    hbound = population(i).upper(j)
                    population(i).gene(j) = randval(lbound, hbound)
                End If
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Adds one line to listr and to the log with the stored best fitness and genes and the mean
    ''' and sample standard deviation of the current fitness values.
    ''' </summary>
    Private Sub report()
        Dim i As Integer
        Dim best_val As Double
        Dim avg As Double
        Dim std_deviation As Double
        Dim sum_square As Double
        Dim square_sum As Double
        Dim sum As Double

        sum = 0.0
        sum_square = 0.0
        For i = 0 To POPSIZE - 1
            sum = sum + population(i).fitness
            sum_square = sum_square + population(i).fitness * population(i).fitness
        Next i
        ' Standard deviation from sums: for 1000, 1100 and 1200, sum_square 3,650,000 minus 3 ×
        ' 1100² = 3,630,000 leaves 20,000; divided by 2 that is 10,000, whose root is 100.
        avg = sum / POPSIZE
        square_sum = avg * avg * POPSIZE
        std_deviation = Math.Sqrt((sum_square - square_sum) / (POPSIZE - 1))

        best_val = population(POPSIZE).fitness
        listr.Items.Add(Format(generation, "#000") & "         " & Format(best_val, "0.0") & "     " & Format(avg, "0.0") & "     " & Format(std_deviation, "0.0") & "        (" & Trim(Str(CInt(population(POPSIZE).gene(0)))) & Str(CInt(population(POPSIZE).gene(1))) & ")       [" & Format(Now, "hh:mm:ss") & "]")
        listr.Refresh()
        listr.SelectedIndex = listr.Items.Count - 1

        strcontenuto = strcontenuto & Str(generation) & "        " & Str(best_val) & "  " & Str(avg) & "  " & Str(std_deviation) & "   (" & Trim(Str(CInt(population(POPSIZE).gene(0)))) & Str(CInt(population(POPSIZE).gene(1))) & ")       [" & Format(Now, "hh:mm:ss") & "]" & vbCrLf

        ToolStripStatusLabel.Text = "Generazione n. " & Trim(Str(generation)) & "  (" & Trim(Str(best_val)) & ") ..."
    End Sub

    ''' <summary>
    ''' Reads the algorithm settings, sizes the arrays, writes headers, runs the generational loop
    ''' and finally reports the best pair into t_parres4, t_parres5 and t_capitale2. dataini,
    ''' datafin, capital1 and the price series must already be set by ricors_Click and InitTS.
    ''' </summary>
    Private Sub ElaboraGenetico()

        ' The text boxes are converted to numbers implicitly under Option Strict Off.
        POPSIZE = t_popol.Text
        MAXGENS = t_gener.Text
        NVARS = 2
        PXOVER = Val(t_xover.Text)
        PMUTATION = Val(t_mutat.Text)

        ' descrelab becomes the two dates followed by a text like Pop.=50 Gen.=100 P.C.=0.8
        ' P.M.=0.05 Cap.=10000 Eq.L.=S, which identifies the run in DatiGenetico.
        Me.descrelab = Format(dataini, "dd/MM/yy") & "-" & Format(datafin, "dd/MM/yy") & " Pop.=" & Trim(Str(POPSIZE))
        descrelab = Me.descrelab & " Gen.=" & Trim(Str(MAXGENS)) & " P.C.=" & Format(PXOVER, "#0.###") & " P.M.=" & Format(PMUTATION, "#0.###")
        descrelab = descrelab & " Cap.=" & Trim(Str(capital1))
        If ParametriATT.EquityLineCumulative = 1 Then
            descrelab = descrelab & " Eq.L.=C"
        Else
            descrelab = descrelab & " Eq.L.=S"
        End If

        ' Upper bound POPSIZE gives one extra slot for the best member, and each genotype gets
        ' four gene and bound slots.
        ReDim v_pop(POPSIZE)
        ReDim population(POPSIZE)
        ReDim newpopulation(POPSIZE)

        Dim I As Integer
        For I = 0 To POPSIZE
            ReDim v_pop(I).gene(3)
            ReDim v_pop(I).upper(3)
            ReDim v_pop(I).lower(3)

            ReDim population(I).gene(3)
            ReDim population(I).upper(3)
            ReDim population(I).lower(3)

            ReDim newpopulation(I).gene(3)
            ReDim newpopulation(I).upper(3)
            ReDim newpopulation(I).lower(3)
        Next

        cur_best = 0
        generation = 0

        strcontenuto = strcontenuto & vbCrLf
        strcontenuto = strcontenuto & "Impostazioni Algoritmo Genetico:   [" & Format(Now, "dd/MM/yyyy  hh:mm:ss") & "]" & vbCrLf
        strcontenuto = strcontenuto & "POPSIZE:  " & Trim(Str(POPSIZE)) & vbCrLf
        strcontenuto = strcontenuto & "MAXGENS:  " & Trim(Str(MAXGENS)) & vbCrLf
        strcontenuto = strcontenuto & "NVARS:  " & Trim(Str(NVARS)) & vbCrLf
        strcontenuto = strcontenuto & "PXOVER:  " & Trim(Str(PXOVER)) & vbCrLf
        strcontenuto = strcontenuto & "PMUTATION:  " & Trim(Str(PMUTATION)) & vbCrLf
        strcontenuto = strcontenuto & vbCrLf


        listr.Items.Add("numero    valore      fitness    deviazione")
        listr.Items.Add("gener.     migliore     media     standard")
        listr.Refresh()
        listr.SelectedIndex = listr.Items.Count - 1


        strcontenuto = strcontenuto & "generation best              average            standard" & vbCrLf
        strcontenuto = strcontenuto & "number     value             fitness            deviation" & vbCrLf

        ' The initial population is scored and its best stored before any selection, so elitist
        ' has a stored best to compare with from the first generation.
        initialize()
        evaluate2()
        keep_the_best()

        ' Each pass makes one generation; generation is incremented first, so rows stored by
        ' evaluate2 carry the new number.
        Do While generation < MAXGENS
            generation = generation + 1
            If Not genera Then Exit Do
            ' Progress out of 99; MAXGENS 50 at generation 25 gives 49.5, stored as 50.
            pbar1.Value = generation * (99 / MAXGENS)
            sselect()
            crossover()
            mutate()
            ' report runs before evaluate2, so it prints the fitness values the selected members
            ' carried over from the previous evaluation, together with the stored best.
            report()
            evaluate2()
            ' elitist runs after evaluate2, so it compares fresh scores against the stored best.
            elitist()

            Application.DoEvents()
        Loop

        strcontenuto = strcontenuto & vbCrLf
        listr.Items.Add("Simulation completed")
        strcontenuto = strcontenuto & "Simulation completed" & vbCrLf
        strcontenuto = strcontenuto & "Best member: " & vbCrLf
        ' Results come from the best slot; when the loop ended through a stop they are the best
        ' found up to then.
        listr.Items.Add("Best fitness = " & Trim(Str(population(POPSIZE).fitness)) & "    Best member:  (" & Trim(Str(CInt(population(POPSIZE).gene(0)))) & Str(CInt(population(POPSIZE).gene(1))) & ")")
        listr.Refresh()
        listr.SelectedIndex = listr.Items.Count - 1

        For I = 0 To NVARS - 1
            strcontenuto = strcontenuto & "Var(" & Trim(Str(I)) & ") = " & Str(population(POPSIZE).gene(I)) & "       [" & Str(CInt(population(POPSIZE).gene(I))) & "]" & vbCrLf
            If I = 0 Then
                ' The rounded periods go to the result boxes, where calc_Click and
                ' applicaval_Click read them.
                t_parres4.Text = CInt(population(POPSIZE).gene(I))
            Else
                t_parres5.Text = CInt(population(POPSIZE).gene(I))
            End If
        Next

        strcontenuto = strcontenuto & vbCrLf
        strcontenuto = strcontenuto & "Best fitness = " & Trim(Str(population(POPSIZE).fitness)) & vbCrLf
        strcontenuto = strcontenuto & "Success" & vbCrLf
        t_capitale2.Text = population(POPSIZE).fitness
    End Sub

    ''' <summary>
    ''' Simulates a moving-average crossover system over v_fo and returns the final capital, which
    ''' evaluate2 uses as fitness. It builds two exponential averages with periods ggmm1 in v_rocm
    ''' and ggmm2 in v_rsi, then walks the days opening a long when v_rocm crosses above v_rsi and
    ''' closing it when it crosses back below, with a short in between when chkFields0 is checked.
    ''' EquityLineCumulative = 1 reinvests capital from trade to trade; otherwise each entry starts
    ''' from capital1 and per-unit gains are totalled at the end.
    ''' </summary>
    Private Function EquityLine() As Double
        Dim commissionifisseperc, commissionifisse, capital1b, tariffa As Single
        Dim S1, S2, ii, jj, kk, cc, N2, U2 As Integer
        Dim N1 As Single

        Dim sommat, sommas, sommab, M1, M2, somma1, somma2 As Single
        N1 = 0
        ' Days before ggmm1 - 1 hold v_fo(0), day ggmm1 - 1 holds the simple mean of the first
        ' ggmm1 closes, and later days the exponential update with factor 2 / (period + 1); with
        ' period 3 and closes 10, 11, 12, 13 the series is 10, 10, 11, then 0.5 × 13 + 0.5 × 11 =
        ' 12.
        For ii = 0 To ngiorni - 1
            If ii > ggmm1 - 2 Then
                If ii = ggmm1 - 1 Then
                    sommat = 0
                    For S1 = 0 To ggmm1 - 1
                        sommat = sommat + v_fo(S1)
                    Next
                    M1 = sommat / ggmm1
                    v_rocm(ii) = M1
                Else
                    M1 = 2 / (ggmm1 + 1)
                    v_rocm(ii) = M1 * v_fo(ii) + (1 - M1) * v_rocm(ii - 1)
                End If
            Else
                v_rocm(ii) = v_fo(0)
            End If
        Next
        ' Same construction with period ggmm2, written into v_rsi.
        For ii = 0 To ngiorni - 1
            If ii > ggmm2 - 2 Then
                If ii = ggmm2 - 1 Then
                    sommat = 0
                    For S1 = 0 To ggmm2 - 1
                        sommat = sommat + v_fo(S1)
                    Next
                    M2 = sommat / ggmm2
                    v_rsi(ii) = M2
                Else
                    M2 = 2 / (ggmm2 + 1)
                    v_rsi(ii) = M2 * v_fo(ii) + (1 - M2) * v_rsi(ii - 1)
                End If
            Else
                v_rsi(ii) = v_fo(0)
            End If
        Next

        ' Trading starts only after the longer period, so both averages are past their seed values
        ' and day ii - 1 exists for the crossing test.
        jj = ggmm1
        If jj < ggmm2 Then jj = ggmm2

        ultimaoper = 0

        ' With no trade at all capital2 stays at capital1, so the fitness equals the starting
        ' capital.
        capital2 = capital1

        Dim commiss, ultimoprezzo, ultimonominale As Single

        Dim contratot, contraposi, contranegat, contraneutr As Integer
        Dim mediapos, medianeg, valbar As Single

        sommat = 0
        ultimonominale = 0
        contratot = 0
        contraposi = 0
        contranegat = 0
        mediapos = 0
        medianeg = 0
        sommas = 0
        sommab = 0

        For ii = 0 To ngiorni - 1

            If ii > jj Then

                ' States 0 and 2 wait for an upward crossing; state 1 waits for a downward one.
                If ultimaoper = 2 Or ultimaoper = 0 Then

                    ' Upward crossing: the first average was at or below the second on the
                    ' previous day and is above it today.
                    If v_rocm(ii - 1) <= v_rsi(ii - 1) And v_rocm(ii) > v_rsi(ii) Then

                        ' When shorts are enabled and a position exists, state 2 means a short is
                        ' open, and it is closed here before the long is opened.
                        If chkFields0.CheckState = CheckState.Checked Then

                            If ultimaoper <> 0 Then

                                ' Cumulative short close: nominal × (2 × entry − exit) adds the
                                ' price drop to the capital, so 10 units entered at 100 and closed
                                ' at 90 give 10 × 110 = 1100 before fees.
                                If ParametriATT.EquityLineCumulative = 1 Then

                                    '''''''''''''''''''''''''
                                    'Commissioni
                                    capital2 = ultimonominale * (2 * ultimoprezzo - v_fo(ii))
                                    ultimoprezzo = v_fo(ii)
                                    ' Each trade leg pays the fixed fee, then a percentage of what
                                    ' remains with a minimum of 2; from 1000 a fee of 5 leaves
                                    ' 995, and 0.1% of 995 is 0.995, raised to 2, leaving 993.
                                    capital2 = capital2 - ParametriATT.TSCommissOutFisse
                                    'commissioni
                                    commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                                    If commiss < 2 Then
                                        commiss = 2
                                    End If
                                    capital2 = capital2 - commiss
                                    '''''''''''''''''''''''''''''''''
                                Else
                                    ''''''''''''''''''''''''''''''''
                                    'commissioni
                                    sommas = sommas + ultimoprezzo - v_fo(ii) - ((v_fo(ii) / 100) * ParametriATT.TSCommissOutPerc * 2)
                                    '''''''''''''''''''''''''''''''''
                                    ultimoprezzo = v_fo(ii)
                                    ' Non-cumulative: sommas has just taken the per-unit short
                                    ' gain, entry minus exit less twice the exit percentage;
                                    ' capital2 here is the units valued at the exit price and only
                                    ' feeds the per-trade figures.
                                    capital2 = (ultimonominale * ultimoprezzo)
                                    capital2 = capital2 - ParametriATT.TSCommissOutFisse
                                    'commissioni
                                    commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                                    If commiss < 2 Then
                                        commiss = 2
                                    End If
                                    capital2 = capital2 - commiss
                                    ''''''''''''''''''''''''''''''''
                                    sommat += capital1 - capital2

                                    ' Short result as capital1 / capital2; with capital1 1000 and
                                    ' an exit value of 950 the line shows +5.26%, counted as
                                    ' positive.
                                    If calcolosingolo Then
                                        contratot = contratot + 1
                                        If capital2 <= capital1 Then
                                            contraposi = contraposi + 1
                                            mediapos = mediapos + ((capital1 / capital2) * 100) - 100
                                        Else
                                            contranegat = contranegat + 1
                                            medianeg = medianeg + ((capital1 / capital2) * 100) - 100
                                        End If

                                        listr.Items.Add(Mid(Str(contratot) & "               ", 1, 15) & Format(v_lb(ii), "dd/MM/yy") & "          " & Format(((capital1 / capital2) * 100) - 100, "0.00"))
                                        listr.Refresh()
                                        listr.SelectedIndex = listr.Items.Count - 1
                                    End If
                                End If

                            End If

                        End If

                        'LONG
                        N1 = N1 + 1

                        ' Opening a long: the cumulative mode commits the current capital2, the
                        ' other mode always commits capital1; units are net capital divided by
                        ' today's close.
                        If ParametriATT.EquityLineCumulative = 1 Then

                            capital2 = capital2 - ParametriATT.TSCommissInFisse
                            'commissioni
                            commiss = (capital2 / 100) * ParametriATT.TSCommissInPerc
                            If commiss < 2 Then
                                commiss = 2
                            End If
                            capital2 = capital2 - commiss
                            '''''''''''''''''''''''''''''''''
                            ultimoprezzo = v_fo(ii)
                            ultimonominale = capital2 / ultimoprezzo
                        Else
                            capital2 = capital1 - ParametriATT.TSCommissInFisse
                            'commissioni
                            commiss = (capital2 / 100) * ParametriATT.TSCommissInPerc
                            If commiss < 2 Then
                                commiss = 2
                            End If
                            capital2 = capital2 - commiss

                            ultimoprezzo = v_fo(ii)
                            ultimonominale = capital2 / ultimoprezzo

                            'commissioni
                            If ultimaoper = 0 Then
                                ' sommab keeps the units bought at the very first entry; the
                                ' non-cumulative final capital is scaled by it.
                                sommab = ultimonominale
                            End If
                        End If

                        ultimaoper = 1

                    End If


                ElseIf ultimaoper = 1 Then

                    ' N1 counts each day spent in the long state plus one per entry; it drives the
                    ' liquidity percentage in the summary.
                    N1 = N1 + 1

                    ' Downward crossing, the mirror of the upward test.
                    If v_rocm(ii - 1) >= v_rsi(ii - 1) And v_rocm(ii) < v_rsi(ii) Then

                        If ParametriATT.EquityLineCumulative = 1 Then

                            ultimoprezzo = v_fo(ii)
                            capital2 = (ultimonominale * ultimoprezzo)
                            capital2 = capital2 - ParametriATT.TSCommissOutFisse
                            'commissioni
                            commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                            If commiss < 2 Then
                                commiss = 2
                            End If
                            capital2 = capital2 - commiss

                            '''''''''''''''''''''''''''''''''
                        Else

                            ''''''''''''''''''''''''''''''''
                            'commissioni
                            sommas = sommas + v_fo(ii) - (v_fo(ii) / 100 * ParametriATT.TSCommissOutPerc * 2) - ultimoprezzo
                            '''''''''''''''''''''''''''''''''
                            ultimoprezzo = v_fo(ii)
                            capital2 = (ultimonominale * ultimoprezzo)
                            capital2 = capital2 - ParametriATT.TSCommissOutFisse
                            'commissioni
                            commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                            If commiss < 2 Then
                                commiss = 2
                            End If
                            capital2 = capital2 - commiss
                            ''''''''''''''''''''''''''''''''

                            sommat += capital2 - capital1

                            If calcolosingolo Then
                                contratot = contratot + 1
                                If capital2 >= capital1 Then
                                    contraposi = contraposi + 1
                                    mediapos = mediapos + ((capital2 / capital1) * 100) - 100
                                Else
                                    contranegat = contranegat + 1
                                    medianeg = medianeg + ((capital2 / capital1) * 100) - 100
                                End If

                                listr.Items.Add(Mid(Str(contratot) & "               ", 1, 15) & Format(v_lb(ii), "dd/MM/yy") & "          " & Format(((capital2 / capital1) * 100) - 100, "0.00"))
                                listr.Refresh()
                                listr.SelectedIndex = listr.Items.Count - 1
                            End If
                        End If

                        '''''''''''''''''''''''''''''''''''
                        If chkFields0.CheckState = CheckState.Checked Then

                            ' With shorts enabled the closed long is reversed into a short at the
                            ' same close, paying the same entry costs.
                            N1 = N1 + 1

                            If ParametriATT.EquityLineCumulative = 1 Then

                                capital2 = capital2 - ParametriATT.TSCommissInFisse
                                'commissioni
                                commiss = (capital2 / 100) * ParametriATT.TSCommissInPerc
                                If commiss < 2 Then
                                    commiss = 2
                                End If
                                capital2 = capital2 - commiss

                                '''''''''''''''''''''''''''''''''
                                ultimoprezzo = v_fo(ii)
                                ultimonominale = capital2 / ultimoprezzo
                            Else

                                capital2 = capital1 - ParametriATT.TSCommissInFisse
                                'commissioni
                                commiss = (capital2 / 100) * ParametriATT.TSCommissInPerc
                                If commiss < 2 Then
                                    commiss = 2
                                End If
                                capital2 = capital2 - commiss

                                ultimoprezzo = v_fo(ii)
                                ultimonominale = capital2 / ultimoprezzo

                                'commissioni
                                If ultimaoper = 0 Then
                                    sommab = ultimonominale
                                End If
                            End If

                        End If

                        ' State 2 is set even without shorts, where it only means no open
                        ' position, so the next upward crossing opens a long without closing
                        ' anything.
                        ultimaoper = 2

                    End If
                End If
            End If
        Next

        ' After the For loop ii equals ngiorni, so this points at the last day, whose close
        ' settles any open position.
        ii = ii - 1

        '''''''''''''''''''

        If ultimaoper = 1 Then

            If ParametriATT.EquityLineCumulative = 1 Then
                ''''''''''''''''''''''''''''''''
                ultimoprezzo = v_fo(ii)
                capital2 = (ultimonominale * ultimoprezzo)
                capital2 = capital2 - ParametriATT.TSCommissOutFisse
                'commissioni
                commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                If commiss < 2 Then
                    commiss = 2
                End If
                capital2 = capital2 - commiss

                ''''''''''''''''''''''''''''''''
            Else

                ' The final non-cumulative long close deducts the entry and exit percentages of
                ' the last close once each.
                sommas = sommas + v_fo(ii) - (v_fo(ii) / 100 * (ParametriATT.TSCommissInPerc + ParametriATT.TSCommissOutPerc)) - ultimoprezzo
                ultimoprezzo = v_fo(ii)
                capital2 = (ultimonominale * ultimoprezzo)
                capital2 = capital2 - ParametriATT.TSCommissOutFisse
                'commissioni
                commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                If commiss < 2 Then
                    commiss = 2
                End If
                capital2 = capital2 - commiss

                ''''''''''''''''''''''''''''''''
                sommat += capital2 - capital1

                If calcolosingolo Then
                    contratot = contratot + 1
                    If capital2 >= capital1 Then
                        contraposi = contraposi + 1
                        mediapos = mediapos + ((capital2 / capital1) * 100) - 100
                    Else
                        contranegat = contranegat + 1
                        medianeg = medianeg + ((capital2 / capital1) * 100) - 100
                    End If

                    listr.Items.Add(Mid(Str(contratot) & "               ", 1, 15) & Format(v_lb(ii), "dd/MM/yy") & "          " & Format(((capital2 / capital1) * 100) - 100, "0.00"))
                    listr.Refresh()
                    listr.SelectedIndex = listr.Items.Count - 1
                End If
            End If
            '''''''''''''''''''''''
        ElseIf ultimaoper = 2 Then
            If chkFields0.CheckState = CheckState.Checked Then
                If ParametriATT.EquityLineCumulative = 1 Then
                    ''''''''''''''''''''''''''''''''
                    capital2 = ultimonominale * (2 * ultimoprezzo - v_fo(ii))
                    ultimoprezzo = v_fo(ii)
                    capital2 = capital2 - ParametriATT.TSCommissOutFisse
                    'commissioni
                    commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                    If commiss < 2 Then
                        commiss = 2
                    End If
                    capital2 = capital2 - commiss

                Else
                    sommas = sommas + ultimoprezzo - v_fo(ii) - ((v_fo(ii) / 100) * ParametriATT.TSCommissOutPerc * 2)
                    ultimoprezzo = v_fo(ii)
                    capital2 = (ultimonominale * ultimoprezzo)
                    capital2 = capital2 - ParametriATT.TSCommissOutFisse
                    commiss = (capital2 / 100) * ParametriATT.TSCommissOutPerc
                    If commiss < 2 Then
                        commiss = 2
                    End If
                    capital2 = capital2 - commiss
                    sommat += capital1 - capital2


                    If calcolosingolo Then
                        contratot = contratot + 1
                        If capital2 <= capital1 Then
                            contraposi = contraposi + 1
                            mediapos = mediapos + ((capital1 / capital2) * 100) - 100
                        Else
                            contranegat = contranegat + 1
                            medianeg = medianeg + ((capital1 / capital2) * 100) - 100
                        End If

                        listr.Items.Add(Mid(Str(contratot) & "               ", 1, 15) & Format(v_lb(ii), "dd/MM/yy") & "          " & Format(((capital1 / capital2) * 100) - 100, "0.00"))
                        listr.Refresh()
                        listr.SelectedIndex = listr.Items.Count - 1
                    End If
                End If


            End If
        End If

        ''''''''''''''''''''''''''''''
        If ParametriATT.EquityLineCumulative = 1 Then
            'Nessuna somma degli sbilanci su date diverse
        Else
            ' Non-cumulative total is capital1 plus the summed per-unit gains times the first
            ' units; capital1 1000, sommab 10 and sommas 5 give (5 + 100) × 10 = 1050. With no
            ' entry sommab is 0 and capital2 keeps its value.
            If sommab <> 0 Then
                capital2 = (sommas + (capital1 / sommab)) * sommab
            End If
        End If
        ''''''''''''''''''''''''''''''

        If calcolosingolo Then

            ' Total return in percent, e.g. 1050 from 1000 shows 5.00.
            listr.Items.Add("Percentuale Totale di Rendimento:  " & Format(((capital2 / capital1) * 100) - 100, "0.00"))


            If ParametriATT.EquityLineCumulative <> 1 Then

                ' Averages of the positive and negative per-trade returns; a side with nothing
                ' summed reports 0.
                If contraposi Then
                    mediapos = mediapos / contraposi
                Else
                    mediapos = 0
                End If
                listr.Items.Add("Numero Operazioni Positive:  " & Format(contraposi, "0") & "    Media Rendimenti:  " & Format(mediapos, "0.00") & " %")

                If medianeg Then
                    medianeg = medianeg / contranegat
                Else
                    medianeg = 0
                End If
                listr.Items.Add("Numero Operazioni Negative:  " & Format(contranegat, "0") & "    Media Rendimenti:  " & Format(medianeg, "0.00") & " %")

                If contranegat Then
                    ' Average gain over average loss times the count ratio; +4% over 3 trades and
                    ' −2% over 1 trade give 2 × 3 = 6. Without losing trades 0.1 replaces both
                    ' divisors.
                    listr.Items.Add("Rapporto Gain/Loss totale G/L:  " & Format(Math.Abs(mediapos) / Math.Abs(medianeg) * (contraposi / contranegat), "0.00"))
                Else
                    listr.Items.Add("Rapporto Gain/Loss totale G/L:  " & Format(Math.Abs(mediapos) / 0.1 * (contraposi / 0.1), "0.00"))
                End If

                ' Share of positive trades; 3 positive and 1 negative give 100 − 100 / 4 = 75, and
                ' no trades at all show 50.
                If (contraposi <> 0) And (contranegat = 0) Then
                    valbar = 100.0
                ElseIf (contraposi = 0) And (contranegat <> 0) Then
                    valbar = 0.0
                ElseIf (contraposi <> 0) And (contranegat <> 0) Then
                    valbar = 100 - 100 / (1 + contraposi / contranegat)
                ElseIf (contraposi = 0) And (contranegat = 0) Then
                    valbar = 50.0
                End If
                listr.Items.Add("Percentuale Operazioni Positive:  " & Format(valbar, "0.00") & " %")

                ' With shorts enabled a position is open on every day after the first entry, so 0
                ' is shown; otherwise the share of days outside N1, e.g. N1 of 40 over 200 days
                ' gives 100 − 40 / 2 = 80.
                If chkFields0.CheckState = CheckState.Checked Then
                    valbar = 0
                Else
                    'CON PERIODI DI LIQUIDITA:
                    If N1 = 0 Then
                        valbar = 100
                    Else
                        valbar = CSng(100 - N1 / (ngiorni / 100))
                    End If
                End If

                listr.Items.Add("Percentuale Periodo di Liquidità:  " & Format(valbar, "0.00") & " %")


            End If
        End If

        EquityLine = capital2
    End Function

    ''' <summary>
    ''' Copies fitness and the four gene slots of each member into v_pop, sorts the copy by fitness
    ''' with the highest first and appends it to the log. The sort exchanges only the fitness
    ''' fields, so the gene columns stay in population order.
    ''' </summary>
    Private Sub StampaPop()
        Dim i, j As Integer, taux, tmp1, tmp2 As Double

        For i = 0 To POPSIZE - 1
            v_pop(i).fitness = population(i).fitness
            v_pop(i).gene(0) = population(i).gene(0)
            v_pop(i).gene(1) = population(i).gene(1)
            v_pop(i).gene(2) = population(i).gene(2)
            v_pop(i).gene(3) = population(i).gene(3)
        Next

        j = POPSIZE - 1
        ' taux is both the flag for another pass and the swap temporary; it is set back to 1 after
        ' each exchange, and each pass shortens the range by one.
        taux = 1
        While taux <> 0
            taux = 0
            For i = 1 To j
                tmp1 = v_pop(i - 1).fitness
                tmp2 = v_pop(i).fitness
                If tmp1 <= tmp2 Then
                    taux = v_pop(i - 1).fitness
                    v_pop(i - 1).fitness = v_pop(i).fitness
                    v_pop(i).fitness = taux
                    taux = 1
                End If
            Next
            j = j - 1
        End While

        strcontenuto = strcontenuto & vbCrLf
        strcontenuto = strcontenuto & "------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & "Popolazione:" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        For i = 0 To POPSIZE - 1
            strcontenuto = strcontenuto & Trim(Str(v_pop(i).fitness)) & "   " & Trim(Str(CInt(v_pop(i).gene(0)))) & Str(CInt(v_pop(i).gene(1))) & Str(CInt(v_pop(i).gene(2))) & Str(CInt(v_pop(i).gene(3))) & vbCrLf
        Next

        strcontenuto = strcontenuto & "------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf
    End Sub


    ''' <summary>
    ''' Keeps the form's inputs in the str_ variables for the next time it opens and saves the four
    ''' commission values for the current security.
    ''' </summary>
    Private Sub f_genetico_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        str_t_popol = t_popol.Text
        str_t_gener = t_gener.Text
        str_t_xover = t_xover.Text
        str_t_mutat = t_mutat.Text

        str_t_ini = t_ini.Text
        str_t_fin = t_fin.Text

        str_t_capitale = t_capitale.Text

        Dim cmd As New OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' OleDb placeholders are positional, so the parameters must be added in the order of
            ' the ? marks; their names play no part in matching.
            .CommandText = "UPDATE Titoli SET TSCommissInFisse=?, TSCommissInPerc=?, TSCommissOutFisse=?, TSCommissOutPerc=? WHERE RN=" & Trim(Str(rntitolo))
            .Parameters.AddWithValue("@TSCommissInFisse", Val(t_parlb10.Text))
            .Parameters.AddWithValue("@TSCommissInPerc", Val(t_parlb11.Text))
            .Parameters.AddWithValue("@TSCommissOutFisse", Val(t_parlb12.Text))
            .Parameters.AddWithValue("@TSCommissOutPerc", Val(t_parlb13.Text))
            .ExecuteNonQuery()
        End With
        cmd = Nothing

        str_t_parlb4 = t_parlb4.Text
        str_t_parub4 = t_parub4.Text
        str_t_parlb5 = t_parlb5.Text
        str_t_parub5 = t_parub5.Text
        str_chkFields0 = Trim(Str(Me.chkFields0.CheckState))
    End Sub

    ''' <summary>
    ''' Loads the security's settings and fills the inputs from the general preferences; t_ini and
    ''' t_fin come from the values kept when the form last closed.
    ''' </summary>
    Private Sub f_genetico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.genera = False

        ParametriATT = ReadParTitolo(rntitolo)

        Me.Text = "Algoritmo Genetico per l'Ottimizzazione dei Parametri del Titolo " & ParametriATT.Nome & " ..."

        ' This value is overwritten from the preferences below; EquityLine reads
        ' ParametriATT.EquityLineCumulative, not this box.
        chkFields4.CheckState = ParametriATT.EquityLineCumulative

        ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0

        t_popol.Text = PreferenzeGenerali.GeneticoNumeroIndividui
        t_gener.Text = PreferenzeGenerali.GeneticoNumeroGenerazioni
        t_xover.Text = PreferenzeGenerali.GeneticoProbabilitaCrossover
        t_mutat.Text = PreferenzeGenerali.GeneticoProbabilitaMutazione

        t_ini.Text = str_t_ini
        t_fin.Text = str_t_fin
        t_capitale.Text = PreferenzeGenerali.GeneticoCapitaleIniziale

        t_parlb10.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseIn, "0.0")
        t_parlb11.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercIn, "0.00")
        t_parlb12.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseOut, "0.0")
        t_parlb13.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercOut, "0.00")

        t_parlb4.Text = PreferenzeGenerali.GeneticoValoreMinimoMM1
        t_parub4.Text = PreferenzeGenerali.GeneticoValoreMassimoMM1
        t_parlb5.Text = PreferenzeGenerali.GeneticoValoreMinimoMM2
        t_parub5.Text = PreferenzeGenerali.GeneticoValoreMassimoMM2

        chkFields4.CheckState = PreferenzeGenerali.GeneticoEquityCumulativa
        chkFields0.CheckState = PreferenzeGenerali.GeneticoLongShort

        ' The result boxes start from the periods currently shown in f_titoli.
        t_parres4.Text = f_titoli.t_tsprggmm1.Text
        t_parres5.Text = f_titoli.t_tsprggmm2.Text
    End Sub

    ''' <summary>
    ''' genera is set once the dates are read, so a second click during the DoEvents loops is ignored.
    ''' </summary>
    Private Sub ricors_Click(sender As Object, e As EventArgs) Handles ricors.Click
        If genera Then Exit Sub

        ' An invalid date throws here, before genera is set, so the form stays idle.
        dataini = CDate(t_ini.Text)
        datafin = CDate(t_fin.Text)
        genera = True
        Cursor.Current = Cursors.AppStarting

        ' With calcolosingolo off EquityLine does not list the many trades simulated during the
        ' search.
        calcolosingolo = False
        valmaxfit = 0

        listr.Items.Clear()
        listr.Refresh()

        capital1 = Val(t_capitale.Text)

        capital2 = 0

        ' Reset so a run does not reuse values left by an earlier single calculation.
        basersi = 0
        sogliarsi = 0
        baseroc = 0
        ggmmroc = 0
        ngiorni = 0
        ggmm1 = 0
        ggmm2 = 0
        dataorainit = Today

        Dim nomeflog As String
        ' HH is the 24-hour clock, so the same name recurs only within the same minute. An
        ' existing file of that name is deleted before the new log is written.
        nomeflog = path_db & "LogGenetico\" & ParametriATT.Nome & "_" & Format(Now, "yyyyMMdd_HH-mm") & ".log"

        If My.Computer.FileSystem.FileExists(nomeflog) Then
            Kill(nomeflog)
        End If
        strcontenuto = ""
        strcontenuto = strcontenuto & "---------------------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & "Miroto  Version X  -  By Dorlevio Pririfen" & vbCrLf
        strcontenuto = strcontenuto & "Algoritmo Genetico per l'Ottimizzazione dei Parametri del Trading System di Miroto" & vbCrLf
        strcontenuto = strcontenuto & "---------------------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf
        strcontenuto = strcontenuto & "Paniere: " & ParametriATT.Paniere & vbCrLf
        strcontenuto = strcontenuto & "Titolo: " & ParametriATT.Nome & vbCrLf
        strcontenuto = strcontenuto & "Data Inizio: " & t_ini.Text & vbCrLf
        strcontenuto = strcontenuto & "Data Fine: " & t_fin.Text & vbCrLf
        strcontenuto = strcontenuto & "Capitale Iniziale: " & t_capitale.Text & vbCrLf
        strcontenuto = strcontenuto & vbCrLf


        strcontenuto = strcontenuto & "Sistema basato su due Medie Mobili:" & vbCrLf
        strcontenuto = strcontenuto & "Limiti MM1: " & t_parlb4.Text & " - " & t_parub4.Text & vbCrLf
        strcontenuto = strcontenuto & "Limiti MM2: " & t_parlb5.Text & " - " & t_parub5.Text & vbCrLf
        strcontenuto = strcontenuto & vbCrLf
        dtora = Now()
        listr.Items.Add("Inizio Elaborazione   [" & Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") & "]")
        listr.Refresh()
        strcontenuto = strcontenuto & "Inizio Elaborazione   [" & Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") & "]" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        ' InitTS sets v_fo to Nothing on an empty range; a first close of 0 also skips the run,
        ' since v_fo(0) is converted to a Boolean.
        InitTS()
        If v_fo IsNot Nothing AndAlso v_fo(0) Then
            ElaboraGenetico()
        End If

        listr.Items.Add("Fine Elaborazione   [" & Format(Now(), "dddd, MMM d yyyy  hh:mm:ss") & "]")
        listr.Refresh()
        strcontenuto = strcontenuto & "Fine Elaborazione   [" & Format(Now(), "dddd, MMM d yyyy  hh:mm:ss") & "]" & vbCrLf
        strcontenuto = strcontenuto & "---------------------------------------------------------------------------------------" & vbCrLf
        ' Appends, but any file of that name was deleted above, so it holds only this run.
        My.Computer.FileSystem.WriteAllText(nomeflog, strcontenuto, True)

        pbar1.Value = 0
        ToolStripStatusLabel.Text = "Fine Elaborazione ... "

        genera = False
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clearing genera makes evaluate2 and the generation loop exit at their next check;
    ''' ricors_Click then finishes normally and writes the log, which now includes the interruption
    ''' line.
    ''' </summary>
    Private Sub stopelab_Click(sender As Object, e As EventArgs) Handles stopelab.Click

        If Not genera Then Exit Sub

        Cursor.Current = Cursors.Default

        genera = False

        strcontenuto = strcontenuto & vbCrLf
        dtora = Now()
        listr.Items.Add("Interruzione Elaborazione   [" & Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") & "]")
        listr.Refresh()
        strcontenuto = strcontenuto & "Interruzione Elaborazione   [" & Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") & "]" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        ToolStripStatusLabel.Text = "Interruzione Elaborazione ... "
    End Sub

    ''' <summary>
    ''' Evaluates one period pair from t_parres4 and t_parres5, listing each trade and the summary
    ''' statistics, without running the algorithm.
    ''' </summary>
    Private Sub calc_Click(sender As Object, e As EventArgs) Handles calc.Click
        Dim I As Integer

        If genera Then Exit Sub
        Cursor.Current = Cursors.AppStarting

        ' Arrays are sized from the last POPSIZE value; before any run it is 0, which gives one
        ' slot.
        ReDim v_pop(POPSIZE)
        ReDim population(POPSIZE)
        ReDim newpopulation(POPSIZE)

        For I = 0 To POPSIZE
            ReDim v_pop(I).gene(3)
            ReDim v_pop(I).upper(3)
            ReDim v_pop(I).lower(3)

            ReDim population(I).gene(3)
            ReDim population(I).upper(3)
            ReDim population(I).lower(3)

            ReDim newpopulation(I).gene(3)
            ReDim newpopulation(I).upper(3)
            ReDim newpopulation(I).lower(3)
        Next

        dataini = CDate(t_ini.Text)
        datafin = CDate(t_fin.Text)
        calcolosingolo = True
        genera = True


        listr.Items.Clear()

        dtora = Now()
        listr.Items.Add("Inizio Elaborazione   [" & Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") & "]")
        listr.Refresh()

        capital1 = Val(t_capitale.Text)
        InitTS()


        If v_fo IsNot Nothing AndAlso v_fo(0) Then


            capital1 = Val(t_capitale.Text)
            ggmm1 = Val(t_parres4.Text)
            ggmm2 = Val(t_parres5.Text)

            ' A nonzero sum converts to True; since the first four fields are 0 here, this asks
            ' whether ggmm1 + ggmm2 is nonzero.
            If (basersi + sogliarsi + baseroc + ggmmroc + ggmm1 + ggmm2) Then
                ' The column header matches the per-trade lines, which EquityLine lists only in
                ' the non-cumulative mode.
                If ParametriATT.EquityLineCumulative <> 1 Then
                    listr.Items.Add("Operaz.        Data              Rendimento %")
                    listr.Refresh()
                    listr.SelectedIndex = listr.Items.Count - 1
                End If
                t_capitale2.Text = Trim(Str(EquityLine()))

                listr.Items.Add("Simulazione completata")
                listr.Items.Add("Best fitness = " & t_capitale2.Text & "    Best member:  (" & Trim(Str(ggmm1)) & Str(ggmm2) & ")")
                listr.Refresh()
                listr.SelectedIndex = listr.Items.Count - 1
            Else
                MsgBox("Parametri nulli !!!  Reinserire per poter calcolare la Fitness.", MsgBoxStyle.Exclamation, PGLABEL)
                t_parres4.Select()
            End If

        End If

        listr.Items.Add("Fine elaborazione   [" & Format(Now(), "dddd, MMM d yyyy  hh:mm:ss") & "]")
        listr.Refresh()

        genera = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the rounded result periods into f_titoli and calls its SaveCampi; Val reads
    ''' non-numeric text as 0.
    ''' </summary>
    Private Sub applicaval_Click(sender As Object, e As EventArgs) Handles applicaval.Click
        f_titoli.t_tsprggmm1.Text = Trim(Str(CInt(Val(t_parres4.Text))))
        f_titoli.t_tsprggmm2.Text = Trim(Str(CInt(Val(t_parres5.Text))))
        f_titoli.SaveCampi()
    End Sub

    Private Sub grigliadati_Click(sender As Object, e As EventArgs) Handles grigliadati.Click
        f_gridgene.ShowDialog()
    End Sub


    ''' <summary>
    ''' Selecting each line makes listr.Text return it. copia, declared inside the loop without an
    ''' initializer, keeps its value between iterations in VB, so the clipboard ends up holding all
    ''' lines joined by line breaks.
    ''' </summary>
    Private Sub CopiaReport_Click(sender As Object, e As EventArgs) Handles CopiaReport.Click
        Clipboard.Clear()
        Dim linea As Integer
        For linea = 0 To listr.Items.Count - 1
            listr.SelectedIndex = linea
            Dim copia As String
            copia = copia & listr.Text & vbCrLf
            Clipboard.SetText(copia, TextDataFormat.UnicodeText)
        Next
    End Sub

    ''' <summary>
    ''' ftipoprefer is set before f_opzioni is shown; after it closes, the inputs are reloaded from
    ''' the preferences, replacing any edits made in this form.
    ''' </summary>
    Private Sub Preferenze_Click(sender As Object, e As EventArgs) Handles Preferenze.Click
        Dim i As New f_opzioni
        ftipoprefer = 6
        i.ShowDialog()

        t_popol.Text = PreferenzeGenerali.GeneticoNumeroIndividui
        t_gener.Text = PreferenzeGenerali.GeneticoNumeroGenerazioni
        t_xover.Text = PreferenzeGenerali.GeneticoProbabilitaCrossover
        t_mutat.Text = PreferenzeGenerali.GeneticoProbabilitaMutazione

        t_capitale.Text = PreferenzeGenerali.GeneticoCapitaleIniziale

        t_parlb10.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseIn, "0.0")
        t_parlb11.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercIn, "0.00")
        t_parlb12.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseOut, "0.0")
        t_parlb13.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercOut, "0.00")

        t_parlb4.Text = PreferenzeGenerali.GeneticoValoreMinimoMM1
        t_parub4.Text = PreferenzeGenerali.GeneticoValoreMassimoMM1
        t_parlb5.Text = PreferenzeGenerali.GeneticoValoreMinimoMM2
        t_parub5.Text = PreferenzeGenerali.GeneticoValoreMassimoMM2

        chkFields4.CheckState = PreferenzeGenerali.GeneticoEquityCumulativa
        chkFields0.CheckState = PreferenzeGenerali.GeneticoLongShort
    End Sub

    ''' <summary>
    ''' Opens the help page through ShellExecute with the root of the application's drive as working
    ''' folder; On Error Resume Next discards any failure.
    ''' </summary>
    Private Sub aiuto_Click(sender As Object, e As EventArgs) Handles aiuto.Click
        On Error Resume Next
        Dim restore As Object
        Dim LpfNameString As String = Nothing
        restore = ShellExecute(Me.Handle.ToInt32, LpfNameString, "https://www.guida-trading.example/algoritmi-genetici-per-lottimizzazione-dei-parametri-del-ts", LpfNameString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub

End Class
