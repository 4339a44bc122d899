''' <summary>
''' Runs a memory game on sixteen buttons: SubStart1 places the numbers 1 to MagicNKosu on random
''' buttons, SubHide covers them with "○", and SubButtonClick checks that the player uncovers them
''' in ascending order. FunRec then updates win and loss counts, streaks and best memorizing times.
''' In fixed-time mode SubStart shows, waits and hides in one call. In measured mode each press of
''' Button17 alternates between starting and hiding, and the button's caption holds that state.
''' Settings and records sit in public fields that readini fills at form load and writeini saves on
''' close and on each reset. MagicNgameo is set by SubStart1 and cleared by FunRec, and no click
''' counts while it is False.
''' </summary>
Public Class Main

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
    Shared Sub Main()
       ' My.Forms.Main is the default instance of this form, so other code that refers to it
       ' reaches the same fields that the running window uses.
       System.Windows.Forms.Application.Run(My.Forms.Main)
    End Sub

    ''' <summary>
    ''' Seconds the numbers stay visible in fixed-time mode. readini sets 3 before reading the file.
    ''' </summary>
    Public MagicNjikan As Integer
    ''' <summary>
    ''' Count of numbered buttons per round. SubStart1 draws from 16 positions, so it needs a value
    ''' from 1 to 16.
    ''' </summary>
    Public MagicNKosu As Integer
    ''' <summary>
    ''' 0 selects fixed-time mode, and any other value selects measured mode, in which Button17
    ''' alternates between start and hide. FunRec stores best times only when this is 1.
    ''' </summary>
    Public MagicNGmode As Integer
    ''' <summary>
    ''' True shows the plain order numbers 1..MagicNKosu. False shows sorted random values drawn
    ''' from MagicNCsta..MagicNCend.
    ''' </summary>
    Public MagicNCjun As Boolean
    Public MagicNCsta As Integer
    Public MagicNCend As Integer
    Public MagicNstsm As Integer
    ''' <summary>
    ''' Saved totals and streak records: all-time wins and losses, longest win and loss streaks, the
    ''' current signed streak and the largest card count cleared. FunRec keeps them, SubResDataMake
    ''' clears them and writeini persists them.
    ''' </summary>
    Public MagicNtkachi As Integer
    Public MagicNtmake As Integer
    Public MagicNrkachi As Integer
    Public MagicNrmake As Integer
    Public MagicNgenzai As Integer
    Public MagicNmaxno As Integer
    ''' <summary>
    ''' Best memorizing times: row 0 for ascending-number rounds, row 1 for random-value rounds,
    ''' column = card count 1..16. A 0 means no time is stored yet.
    ''' </summary>
    Public MagicNshtime(2, 16) As Single
    ''' <summary>
    ''' Per-button order number, where 0 marks a blank button. MagicNDataC holds the caption shown
    ''' when the button is uncovered, and an empty caption also marks a blank button.
    ''' </summary>
    Public MagicNDataN(16) As Integer
    Public MagicNDataC(16) As String

    ''' <summary>
    ''' Next order number the player must uncover. SubStart1 starts it at 1.
    ''' </summary>
    Public MagicNNo As Integer
    ''' <summary>
    ''' Wins and losses for this session only. Main_Load zeroes them and they are never written to
    ''' the file.
    ''' </summary>
    Public MagicNkachi As Integer
    Public MagicNmake As Integer
    Public MagicNgameo As Boolean
    ''' <summary>
    ''' Holds the Timer value when a measured round starts, then the elapsed seconds once the cards
    ''' are hidden.
    ''' </summary>
    Public MagicNtimeout As Single
    Private Sub writeini()
        Dim Str1 As String
        Dim FW As System.IO.StreamWriter
        Dim i, j As Integer
        ' The settings file sits next to the executable: the assembly location is cut after its
        ' last backslash and the file name appended.
        Str1 = System.Reflection.Assembly.GetExecutingAssembly.GetName().CodeBase
        Str1 = Str1.Substring(0, Str1.LastIndexOf("\") + 1)
        Str1 = Str1 & "MagicNCE.ini"
        ' Passing False overwrites the whole file. Every value is written again on each save, in
        ' Shift-JIS to match readini.
        FW = New System.IO.StreamWriter(Str1, False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        ' Each line is key=value. readini splits on "=", so these keys must never contain one.
        FW.Write("Jikan=") : FW.WriteLine(MagicNjikan)
        FW.Write("kosu=") : FW.WriteLine(MagicNKosu)
        FW.Write("Gmode=") : FW.WriteLine(MagicNGmode)
        FW.Write("Cjun=") : FW.WriteLine(MagicNCjun)
        FW.Write("Csta=") : FW.WriteLine(MagicNCsta)
        FW.Write("Cend=") : FW.WriteLine(MagicNCend)

        FW.Write("stsm=") : FW.WriteLine(MagicNstsm)
        FW.Write("tkachi=") : FW.WriteLine(MagicNtkachi)
        FW.Write("tmake=") : FW.WriteLine(MagicNtmake)
        FW.Write("rkachi=") : FW.WriteLine(MagicNrkachi)
        FW.Write("rmake=") : FW.WriteLine(MagicNrmake)
        FW.Write("genzai=") : FW.WriteLine(MagicNgenzai)
        FW.Write("maxno=") : FW.WriteLine(MagicNmaxno)
        For i = 0 To 1
            For j = 1 To 16
                ' Keys join row and column with no separator: row 0, column 10 writes
                ' "shtime010=". readini matches these exact strings, so any change here needs the
                ' same change there.
                FW.Write("shtime" & Format(i, "0") & Format(j, "0=")) : FW.WriteLine(MagicNshtime(i, j))
            Next
        Next

        FW.Close()
    End Sub
    ''' <summary>
    ''' Loads every setting with its default first, then overrides whichever keys the file holds. A
    ''' missing file leaves the defaults, and a missing key keeps its default.
    ''' </summary>
    Private Sub readini()
        Dim Str1 As String
        Dim s(), t As String
        Dim FR As System.IO.StreamReader
        Dim i, j As Integer

        MagicNKosu = 7
        MagicNjikan = 3
        MagicNGmode = 0
        MagicNCjun = True
        MagicNCsta = 0
        MagicNCend = 16
        MagicNtkachi = 0
        MagicNtmake = 0
        MagicNrkachi = 0
        MagicNrmake = 0
        MagicNgenzai = 0
        MagicNmaxno = 0
        For i = 1 To 2
            For j = 1 To 16
                MagicNshtime(i, j) = 0
            Next j
        Next i

        Str1 = System.Reflection.Assembly.GetExecutingAssembly.GetName().CodeBase
        Str1 = Str1.Substring(0, Str1.LastIndexOf("\") + 1)
        Str1 = Str1 & "MagicNCE.ini"
        If System.IO.File.Exists(Str1) Then
            FR = New System.IO.StreamReader(Str1, System.Text.Encoding.GetEncoding("Shift-JIS"))
            ' ReadLine returns Nothing at end of file, which ends the loop.
            t = FR.ReadLine
            Do While Not IsNothing(t)
                ' Unknown keys are ignored, and so is a known key whose value fails to parse or
                ' that has no "=": its setting stays as it was.
                s = t.Split(New Char() {"="c})
                Try
                    ' Keys are matched case-sensitively and must match writeini's spelling
                    ' exactly.
                    Select Case s(0)
                        Case "Jikan" : MagicNjikan = Integer.Parse(s(1))
                        Case "kosu" : MagicNKosu = Integer.Parse(s(1))
                        Case "Gmode" : MagicNGmode = Integer.Parse(s(1))
                        ' writeini writes Booleans as "True" or "False", which Boolean.Parse reads
                        ' back.
                        Case "Cjun" : MagicNCjun = Boolean.Parse(s(1))
                        Case "Csta" : MagicNCsta = Integer.Parse(s(1))
                        Case "Cend" : MagicNCend = Integer.Parse(s(1))
                        Case "stsm" : MagicNstsm = Integer.Parse(s(1))
                        Case "tkachi" : MagicNtkachi = Integer.Parse(s(1))
                        Case "tmake" : MagicNtmake = Integer.Parse(s(1))
                        Case "rkachi" : MagicNrkachi = Integer.Parse(s(1))
                        Case "rmake" : MagicNrmake = Integer.Parse(s(1))
                        Case "genzai" : MagicNgenzai = Integer.Parse(s(1))
                        Case "maxno" : MagicNmaxno = Integer.Parse(s(1))

                        Case "shtime01" : MagicNshtime(0, 1) = Single.Parse(s(1))
                        Case "shtime02" : MagicNshtime(0, 2) = Single.Parse(s(1))
                        Case "shtime03" : MagicNshtime(0, 3) = Single.Parse(s(1))
                        Case "shtime04" : MagicNshtime(0, 4) = Single.Parse(s(1))
                        Case "shtime05" : MagicNshtime(0, 5) = Single.Parse(s(1))
                        Case "shtime06" : MagicNshtime(0, 6) = Single.Parse(s(1))
                        Case "shtime07" : MagicNshtime(0, 7) = Single.Parse(s(1))
                        Case "shtime08" : MagicNshtime(0, 8) = Single.Parse(s(1))
                        Case "shtime09" : MagicNshtime(0, 9) = Single.Parse(s(1))
                        Case "shtime010" : MagicNshtime(0, 10) = Single.Parse(s(1))
                        Case "shtime011" : MagicNshtime(0, 11) = Single.Parse(s(1))
                        Case "shtime012" : MagicNshtime(0, 12) = Single.Parse(s(1))
                        Case "shtime013" : MagicNshtime(0, 13) = Single.Parse(s(1))
                        Case "shtime014" : MagicNshtime(0, 14) = Single.Parse(s(1))
                        Case "shtime015" : MagicNshtime(0, 15) = Single.Parse(s(1))
                        Case "shtime016" : MagicNshtime(0, 16) = Single.Parse(s(1))

                        Case "shtime11" : MagicNshtime(1, 1) = Single.Parse(s(1))
                        Case "shtime12" : MagicNshtime(1, 2) = Single.Parse(s(1))
                        Case "shtime13" : MagicNshtime(1, 3) = Single.Parse(s(1))
                        Case "shtime14" : MagicNshtime(1, 4) = Single.Parse(s(1))
                        Case "shtime15" : MagicNshtime(1, 5) = Single.Parse(s(1))
                        Case "shtime16" : MagicNshtime(1, 6) = Single.Parse(s(1))
                        Case "shtime17" : MagicNshtime(1, 7) = Single.Parse(s(1))
                        Case "shtime18" : MagicNshtime(1, 8) = Single.Parse(s(1))
                        Case "shtime19" : MagicNshtime(1, 9) = Single.Parse(s(1))
                        Case "shtime110" : MagicNshtime(1, 10) = Single.Parse(s(1))
                        Case "shtime111" : MagicNshtime(1, 11) = Single.Parse(s(1))
                        Case "shtime112" : MagicNshtime(1, 12) = Single.Parse(s(1))
                        Case "shtime113" : MagicNshtime(1, 13) = Single.Parse(s(1))
                        Case "shtime114" : MagicNshtime(1, 14) = Single.Parse(s(1))
                        Case "shtime115" : MagicNshtime(1, 15) = Single.Parse(s(1))
                        Case "shtime116" : MagicNshtime(1, 16) = Single.Parse(s(1))
                    End Select
                Catch
                End Try
                t = FR.ReadLine
            Loop
            FR.Close()
        End If
    End Sub
    ''' <summary>
    ''' Clears the persisted win/loss statistics and saves at once, so the reset survives even if
    ''' the form is not closed normally. Best times are left alone.
    ''' </summary>
    Public Sub SubResDataMake()

        MagicNtkachi = 0
        MagicNtmake = 0
        MagicNrkachi = 0
        MagicNrmake = 0
        MagicNgenzai = 0
        MagicNmaxno = 0
        writeini()
    End Sub
    ''' <summary>
    ''' Clears only the best-time table, rows 0 and 1 for all card counts, and saves immediately.
    ''' </summary>
    Public Sub SubShortResDataMake()
        Dim i, j As Integer
        For i = 0 To 1
            For j = 1 To 16
                MagicNshtime(i, j) = 0
            Next j
        Next i
        writeini()
    End Sub

    ''' <summary>
    ''' Fills the status labels from the current settings. The seconds value is shown only in
    ''' fixed-time mode, because in measured mode the time is set by the player.
    ''' </summary>
    Public Sub SubInfoShow()

        Dim Str1 As String

        ' Str puts a leading space before a positive number, so the count appears with a space
        ' after the label.
        Str1 = "枚数：" & Str(MagicNKosu) & "枚"
        If MagicNGmode = 0 Then
            Str1 = Str1 & "  時間：" & Format(MagicNjikan, "0 秒")
            Label2.Text = "時間一定モード"
        Else
            Label2.Text = "時間計測モード"
        End If
        Label1.Text = Str1
    End Sub
    ''' <summary>
    ''' Starts a round: clears all sixteen buttons, scatters order numbers 1..MagicNKosu over random
    ''' buttons, picks each button's caption and shows them all.
    ''' </summary>
    Public Sub SubStart1()

        Dim r, i, k As Integer
        Dim wsyuff1(100), wsyuff2(16) As Integer

        MagicNNo = 1
        MagicNgameo = True
        For i = 0 To 15
            MagicNDataC(i) = ""
            MagicNDataN(i) = 0
        Next i
        ' wsyuff1(1..16) lists the still-free button positions 0..15.
        For i = 1 To 16
            wsyuff1(i) = i - 1
        Next i
        k = 16
        ' Partial shuffle: draw r in 1..k, give number i to position wsyuff1(r), move the last
        ' free position into slot r and shrink k. With k=16 and r=5, position 4 gets number 1 and
        ' slot 5 now holds 15, so no position is chosen twice.
        For i = 1 To MagicNKosu
            ' Rnd is in [0,1), so Int(Rnd()*k+1) is an integer from 1 to k.
            r = Int(Rnd() * k + 1)
            MagicNDataN(wsyuff1(r)) = i
            wsyuff1(r) = wsyuff1(k)
            k = k - 1
        Next
        If MagicNCjun Then
            For i = 0 To 15
                If MagicNDataN(i) > 0 Then MagicNDataC(i) = Format(MagicNDataN(i), "0")
            Next
        Else
            ' Random-value mode uses the same shrinking draw over the values
            ' MagicNCsta..MagicNCend. The values come out distinct as long as that range holds at
            ' least MagicNKosu numbers.
            k = MagicNCend - MagicNCsta + 1
            For i = 1 To k
                wsyuff1(i) = MagicNCsta + i - 1
            Next i
            For i = 1 To MagicNKosu
                r = Int(Rnd() * k + 1)
                wsyuff2(i) = wsyuff1(r)
                wsyuff1(r) = wsyuff1(k)
                k = k - 1
            Next
            ' Bubble sort puts the drawn values in ascending order. The button holding order
            ' number n then shows the nth smallest value, so clicking in rising order of the shown
            ' values still follows 1..MagicNKosu. With drawn values 12, 3, 7, number 2 shows "7".
            For r = 1 To MagicNKosu - 1
                For i = 1 To MagicNKosu - r
                    If wsyuff2(i) > wsyuff2(i + 1) Then
                        k = wsyuff2(i)
                        wsyuff2(i) = wsyuff2(i + 1)
                        wsyuff2(i + 1) = k
                    End If
                Next
            Next
            For i = 0 To 15
                If MagicNDataN(i) > 0 Then MagicNDataC(i) = Format(wsyuff2(MagicNDataN(i)), "0")
            Next
        End If
        ' Captions are set only after all are chosen. SubArbuttonCaptionSet repaints each button
        ' at once, so they appear even while SubWait blocks.
        For i = 0 To 15
            SubArbuttonCaptionSet(i, MagicNDataC(i))
        Next
    End Sub
    Public Sub SubWait()
        Dim start, tok As Single
        start = Microsoft.VisualBasic.DateAndTime.Timer
        ' Busy-waits without pumping messages, so the form neither repaints nor takes clicks here.
        ' SubArbuttonCaptionSet calls Update so the numbers are drawn, and DoEvents hands the last
        ' of them to the screen before this blocks. tok starts at 0, so the loop runs at least once.
        ' Timer counts seconds since midnight and restarts at 0 there, so a day is added back.
        Application.DoEvents()
        Do While tok - start < MagicNjikan ' 指定秒数まで繰り返す
            tok = Microsoft.VisualBasic.DateAndTime.Timer
            If tok < start Then tok = tok + 86400
        Loop
    End Sub
    ''' <summary>
    ''' Covers every numbered button with "○" and leaves blank ones empty. SubButtonClick relies on
    ''' that marker to tell which buttons are still hidden.
    ''' </summary>
    Public Sub SubHide()
        Dim i As Integer
        For i = 0 To 15
            If MagicNDataC(i) <> "" Then SubArbuttonCaptionSet(i, "○")
        Next
    End Sub
    ''' <summary>
    ''' In fixed-time mode one call shows the numbers, blocks for MagicNjikan seconds and hides
    ''' them. In measured mode the caption of Button17 decides whether this press starts the round
    ''' or hides the cards.
    ''' </summary>
    Public Sub SubStart()
        If MagicNGmode = 0 Then

            SubStart1()
            SubWait()
            SubHide()
        Else
            If Button17.Text = "スタート" Then
                SubStart1()
                ' Elapsed time is counted from the moment the numbers are shown until the player
                ' presses the hide button.
                MagicNtimeout = Microsoft.VisualBasic.DateAndTime.Timer
                Button17.Text = "かくす"
            Else
                SubHide()
                ' On the second press MagicNtimeout turns from the start timestamp into the
                ' elapsed memorizing time. A start at 100.0 and a hide at 103.4 give 3.4 s, which
                ' FunRec may store as a best time. A phase that spans midnight, where Timer restarts
                ' at 0, gets a day added back.
                MagicNtimeout = Microsoft.VisualBasic.DateAndTime.Timer - MagicNtimeout
                If MagicNtimeout < 0 Then MagicNtimeout = MagicNtimeout + 86400
                Label1.Text = "枚数：" & Str(MagicNKosu) & "枚" & " 時間：" & Format(MagicNtimeout, "0.0 秒")
                Button17.Text = "スタート"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps an index 0..15 to Button1..Button16. Update forces an immediate repaint, which SubWait
    ''' depends on because it pumps no messages. Indexes outside 0..15 are ignored.
    ''' </summary>
    Private Sub SubArbuttonCaptionSet(ByVal i As Integer, ByVal s As String)

        Select Case i
            Case 0 : Button1.Text = s : Button1.Update()
            Case 1 : Button2.Text = s : Button2.Update()
            Case 2 : Button3.Text = s : Button3.Update()
            Case 3 : Button4.Text = s : Button4.Update()
            Case 4 : Button5.Text = s : Button5.Update()
            Case 5 : Button6.Text = s : Button6.Update()
            Case 6 : Button7.Text = s : Button7.Update()
            Case 7 : Button8.Text = s : Button8.Update()
            Case 8 : Button9.Text = s : Button9.Update()
            Case 9 : Button10.Text = s : Button10.Update()
            Case 10 : Button11.Text = s : Button11.Update()
            Case 11 : Button12.Text = s : Button12.Update()
            Case 12 : Button13.Text = s : Button13.Update()
            Case 13 : Button14.Text = s : Button14.Update()
            Case 14 : Button15.Text = s : Button15.Update()
            Case 15 : Button16.Text = s : Button16.Update()
        End Select
    End Sub
    ''' <summary>
    ''' Reports whether the button at index i currently shows exactly s. An index outside 0..15
    ''' compares as empty text.
    ''' </summary>
    Public Function FunArButton(ByVal i As Integer, ByVal s As String) As Boolean
        Dim s1 As String

        Select Case i
            Case 0 : s1 = Button1.Text
            Case 1 : s1 = Button2.Text
            Case 2 : s1 = Button3.Text
            Case 3 : s1 = Button4.Text
            Case 4 : s1 = Button5.Text
            Case 5 : s1 = Button6.Text
            Case 6 : s1 = Button7.Text
            Case 7 : s1 = Button8.Text
            Case 8 : s1 = Button9.Text
            Case 9 : s1 = Button10.Text
            Case 10 : s1 = Button11.Text
            Case 11 : s1 = Button12.Text
            Case 12 : s1 = Button13.Text
            Case 13 : s1 = Button14.Text
            Case 14 : s1 = Button15.Text
            Case 15 : s1 = Button16.Text
            Case Else : s1 = ""
        End Select
        If s1 = s Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Handles a click on button n. Only buttons still showing "○" count, so clicks on blank or
    ''' uncovered buttons, or any click after the round has ended, do nothing.
    ''' </summary>
    Private Sub SubButtonClick(ByVal n As Integer)
        Dim an As Integer
        Dim t As Single
        Dim dlgrslt As DialogResult
        Dim msg As String

        msg = ""
        If MagicNgameo Then
            If FunArButton(n, "○") Then
                an = MagicNDataN(n)
                SubArbuttonCaptionSet(n, MagicNDataC(n))
                ' No order check is needed for the last card: after MagicNKosu-1 correct clicks,
                ' the one button still showing "○" holds number MagicNKosu.
                If MagicNNo = MagicNKosu Then
                    t = FunRec(1)
                    If t > 0 Then
                        msg = "成功　新記録(" & Format(t, "0.0") & " 秒)"
                    Else
                        msg = "成功"
                    End If
                Else
                    If MagicNNo = an Then
                        MagicNNo = MagicNNo + 1
                    Else
                        ' On a wrong pick, every still-hidden button shows its caption prefixed
                        ' with "×", so the player sees where the others were.
                        For an = 0 To 15
                            If FunArButton(an, "○") Then SubArbuttonCaptionSet(an, "×" & MagicNDataC(an))
                        Next
                        ' FunRec(-1) records the loss and clears MagicNgameo. Its return value is
                        ' always 0 for a loss.
                        FunRec(-1)
                        msg = "失敗"
                    End If
                End If
            End If
            If msg <> "" Then
                msg = msg & vbCr & "もう一度トライしますか？"
                dlgrslt = MessageBox.Show(msg, "Magical Number", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                ' Yes starts a new round at once. In measured mode Button17 already shows its
                ' start caption again, so SubStart begins a fresh round rather than hiding.
                If dlgrslt = DialogResult.Yes Then SubStart()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records a win (i = 1) or a loss (i = -1) and ends the round. It returns the new best time
    ''' when a measured win sets one, otherwise 0.
    ''' </summary>
    Public Function FunRec(ByVal i As Integer) As Single
        Dim index As Integer

        Dim rt As Single
        rt = 0
        MagicNgameo = False
        ' MagicNgenzai is a signed streak: positive counts consecutive wins, negative counts
        ' consecutive losses. Adding i moves it one step.
        MagicNgenzai = MagicNgenzai + i
        If i = 1 Then
            MagicNkachi = MagicNkachi + 1
            MagicNtkachi = MagicNtkachi + 1
            ' A win after losses restarts the streak at 1. From -3, adding 1 gives -2, which is
            ' clamped to 1.
            If MagicNgenzai < 1 Then
                MagicNgenzai = 1
            End If
            If MagicNrkachi < MagicNgenzai Then MagicNrkachi = MagicNgenzai
            If MagicNmaxno < MagicNKosu Then
                MagicNmaxno = MagicNKosu
            End If
            If MagicNGmode = 1 Then
                If MagicNCjun Then
                    index = 0
                Else
                    index = 1
                End If
                ' A time replaces the stored best when it is faster or when no best exists yet
                ' (0). Row 0 is ascending-number rounds and row 1 is random-value rounds, and the
                ' column is the card count.
                If MagicNshtime(index, MagicNKosu) > MagicNtimeout Or MagicNshtime(index, MagicNKosu) = 0 Then
                    MagicNshtime(index, MagicNKosu) = MagicNtimeout
                    rt = MagicNtimeout
                End If
            End If
        Else
            MagicNmake = MagicNmake + 1
            MagicNtmake = MagicNtmake + 1

            ' A loss after wins restarts the streak at -1. From 4, subtracting 1 gives 3, which
            ' becomes -1. The longest losing streak is kept as a positive number.
            If MagicNgenzai > -1 Then MagicNgenzai = -1
            If MagicNrmake < MagicNgenzai * -1 Then MagicNrmake = MagicNgenzai * -1
        End If
        Return rt
    End Function

    ''' <summary>
    ''' Saves settings and records whenever the form closes, so changes made during the session
    ''' persist.
    ''' </summary>
    Private Sub Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        writeini()
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' readini must run before SubInfoShow, which displays the loaded count and time. Randomize
        ' seeds Rnd so each run deals different layouts.
        readini()
        Randomize()
        MagicNkachi = 0
        MagicNmake = 0
        ' No round is active until SubStart1 runs, so button clicks are ignored at first.
        MagicNgameo = False
        For i = 0 To 15
            SubArbuttonCaptionSet(i, "")
        Next
        SubInfoShow()
    End Sub

    Private Sub Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then
        End If
        If e.KeyCode = Keys.Left Then
        End If
        If e.KeyCode = Keys.Right Then
        End If
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ResultForm.ShowDialog()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ShtimeForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Button1 to Button16 pass their zero-based index 0..15, the same numbering
    ''' SubArbuttonCaptionSet and MagicNDataN use.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SubButtonClick(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SubButtonClick(1)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SubButtonClick(2)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SubButtonClick(3)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SubButtonClick(4)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        SubButtonClick(5)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        SubButtonClick(6)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        SubButtonClick(7)

    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        SubButtonClick(8)

    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        SubButtonClick(9)

    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        SubButtonClick(10)

    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        SubButtonClick(11)

    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        SubButtonClick(12)

    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        SubButtonClick(13)

    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        SubButtonClick(14)

    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        SubButtonClick(15)

    End Sub
    ''' <summary>
    ''' Button17 starts a round and, in measured mode, also hides the numbers on its second press.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        SubStart()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        OpForm.ShowDialog()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        VerForm.ShowDialog()

    End Sub

End Class
