''' <summary>
''' Drives the main form through whole rounds and through direct calls to its members: dealing,
''' hiding and picking cards, winning and losing, best times in timed mode, saving on close, streak
''' bookkeeping in FunRec, and range-mode dealing. Tests that pick cards set MagicNjikan = 0 so the
''' start click does not block for the showing time.
''' </summary>
Public Class MainTests
    Inherits FreshStart

    <Fact>
    Public Sub StartShowsAnEmptyGridAndTheDefaultSettings()
        Play(Sub()
                 Assert.Equal("Magical Number Ver1.1", Game.Text)
                 Assert.Equal("枚数： 7枚  時間：3 秒", Game.Label1.Text)
                 Assert.Equal("時間一定モード", Game.Label2.Text)
                 For i = 0 To 15
                     Assert.Equal("", Cell(i).Text)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub FixedTimeRoundShowsTheNumbersForTheSetTimeThenHidesThem()
        Dim watch As New Stopwatch
        Play(Sub()
                 Game.MagicNjikan = 1
                 watch.Start()
                 ' The start click returns only after the showing time, so with MagicNjikan = 1
                 ' the stopwatch must read about a second or more.
                 Game.Button17.PerformClick()
                 watch.Stop()
                 Assert.InRange(watch.ElapsedMilliseconds, 950, 5000)
                 Assert.Equal({1, 2, 3, 4, 5, 6, 7}, Game.MagicNDataN.Where(Function(r) r > 0).OrderBy(Function(r) r))
                 For i = 0 To 15
                     ' MagicNDataC holds each dealt card's rank as text and an empty string for
                     ' every other cell.
                     Assert.Equal(If(Game.MagicNDataN(i) > 0, CStr(Game.MagicNDataN(i)), ""), Game.MagicNDataC(i))
                     Assert.Equal(If(Game.MagicNDataN(i) > 0, "○", ""), Cell(i).Text)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub FixedTimeRoundEndsWhenMidnightFallsInTheWait()
        Dim midnight As Threading.Timer = Nothing
        Try
            Play(Sub()
                     ' スタート is pressed at 23:59 local time, and the clock passes midnight 0.3 s later.
                     Dim minutes = (1439 - Math.Floor(Date.UtcNow.TimeOfDay.TotalMinutes) + 720) Mod 1440 - 720
                     SetLocalOffset(minutes)
                     ' The timer fires once after 300 ms, since a period of -1 means no repeat,
                     ' and moves the local clock one minute on, to 0:00.
                     midnight = New Threading.Timer(Sub() SetLocalOffset(minutes + 1), Nothing, 300, -1)
                     Game.Button17.PerformClick()
                     ' Seven ○ cells show the wait still ended, although the
                     ' seconds-since-midnight clock fell back to near zero.
                     Assert.Equal(7, Enumerable.Range(0, 16).Count(Function(i) Cell(i).Text = "○"))
                 End Sub)
        Finally
            ' Runs even when Play fails: it stops the timer, and clearing the cache drops the test
            ' zone so later tests see the real local zone.
            midnight?.Dispose()
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    ''' <summary>Sets the local time zone that Timer reads; Mono caches it in TimeZoneInfo.</summary>
    Private Shared Sub SetLocalOffset(ByVal minutes As Double)
        ' s_cachedData and _localTimeZone are private fields of the runtime's TimeZoneInfo, so
        ' both names must match the runtime in use.
        Dim cache = GetType(TimeZoneInfo).GetField("s_cachedData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        cache.GetType().GetField("_localTimeZone", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(cache, TimeZoneInfo.CreateCustomTimeZone("Test", TimeSpan.FromMinutes(minutes), "Test", "Test"))
    End Sub

    <Fact>
    Public Sub PickingInAscendingOrderWinsAndYesDealsANewRound()
        Play(Sub()
                 Game.MagicNjikan = 0
                 Game.Button17.PerformClick()
             End Sub,
             Sub()
                 For r = 1 To 6
                     CellOfRank(r).PerformClick()
                     Assert.Equal(CStr(r), CellOfRank(r).Text)
                 Next
                 Assert.Equal(0, Game.MagicNkachi)
                 CellOfRank(7).PerformClick()
             End Sub,
             Answer(DialogResult.Yes),
             Sub()
                 ' Answering Yes in the box deals a fresh round: a win is counted and seven ○
                 ' cells are back.
                 Assert.Equal(1, Game.MagicNkachi)
                 Assert.True(Game.MagicNgameo)
                 Assert.Equal(7, Enumerable.Range(0, 16).Count(Function(i) Cell(i).Text = "○"))
             End Sub)
    End Sub

    <Fact>
    Public Sub AWrongPickLosesAndShowsTheRestWithCrosses()
        Play(Sub()
                 Game.MagicNjikan = 0
                 Game.Button17.PerformClick()
             End Sub,
             Sub()
                 CellOfRank(1).PerformClick()
                 CellOfRank(3).PerformClick()
             End Sub,
             Answer(DialogResult.No),
             Sub()
                 Assert.Equal(1, Game.MagicNmake)
                 For r = 1 To 7
                     ' Picked cards show their bare rank; cards not picked show × before it.
                     Assert.Equal(If(r = 1 Or r = 3, "", "×") & r, CellOfRank(r).Text)
                 Next
                 ' The round is over: a further click changes nothing.
                 CellOfRank(2).PerformClick()
                 Assert.Equal("×2", CellOfRank(2).Text)
                 Assert.Equal(1, Game.MagicNmake)
             End Sub)
    End Sub

    <Fact>
    Public Sub TimedModeMeasuresTheMemorizeTimeAndKeepsANewBest()
        Play(Sub()
                 Game.MagicNGmode = 1
                 Game.MagicNshtime(0, 7) = 999
                 Game.Button17.PerformClick()
                 ' In timed mode the start click shows the numbers at once and turns the button
                 ' into かくす, which hides them.
                 Assert.Equal("かくす", Game.Button17.Text)
                 For i = 0 To 15
                     Assert.Equal(Game.MagicNDataC(i), Cell(i).Text)
                 Next
             End Sub,
             Sub()
                 Game.Button17.PerformClick()
                 Assert.Equal("スタート", Game.Button17.Text)
                 ' Timed mode shows the measured time in Label1, with one space after 枚 where
                 ' fixed-time mode has two.
                 Assert.Equal("枚数： 7枚 時間：" & Format(Game.MagicNtimeout, "0.0 秒"), Game.Label1.Text)
                 For r = 1 To 7
                     CellOfRank(r).PerformClick()
                 Next
             End Sub,
             Answer(DialogResult.No),
             Sub()
                 Assert.InRange(Game.MagicNtimeout, 0.01!, 5.0!)
                 ' MagicNCjun is True by default, so the new best for seven cards goes to row 0,
                 ' column 7.
                 Assert.Equal(Game.MagicNtimeout, Game.MagicNshtime(0, 7))
             End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesAndTheNextStartReadsEverythingBack()
        Play(Sub()
                 Game.MagicNKosu = 5
                 Game.MagicNjikan = 2
                 Game.MagicNGmode = 1
                 Game.MagicNCjun = False
                 Game.MagicNCsta = 10
                 Game.MagicNCend = 30
                 Game.MagicNtimeout = 2.5!
                 ' One win then one loss gives totals of 1 and 1, longest runs of 1 and 1, a
                 ' current streak of -1, and 5 as the largest count won.
                 Game.FunRec(1)
                 Game.FunRec(-1)
                 Game.MagicNshtime(0, 12) = 4.5!
             End Sub)
        ' The first Play closed the main window when its step ran out; this second start reads
        ' back what that close saved.
        Play(Sub()
                 Assert.Equal("枚数： 5枚", Game.Label1.Text)
                 Assert.Equal("時間計測モード", Game.Label2.Text)
                 Assert.Equal({2, 1, 10, 30}, {Game.MagicNjikan, Game.MagicNGmode, Game.MagicNCsta, Game.MagicNCend})
                 Assert.False(Game.MagicNCjun)
                 Assert.Equal({1, 1, 1, 1, -1, 5}, {Game.MagicNtkachi, Game.MagicNtmake, Game.MagicNrkachi, Game.MagicNrmake, Game.MagicNgenzai, Game.MagicNmaxno})
                 ' FunRec(1) in mode 1 with MagicNCjun False stored the 2.5 s under row 1, column
                 ' 5, and it survived the restart.
                 Assert.Equal(2.5!, Game.MagicNshtime(1, 5))
                 Assert.Equal(4.5!, Game.MagicNshtime(0, 12))
                 ' This-session counts start from zero again; only the totals are carried over.
                 Assert.Equal(0, Game.MagicNkachi + Game.MagicNmake)
             End Sub)
    End Sub

    <Fact>
    Public Sub FunRecTurnsABrokenStreakIntoOneAndKeepsTheLongestRuns()
        Play(Sub()
                 Game.MagicNgenzai = -3
                 Game.FunRec(1)
                 ' A win after a losing streak restarts the streak at 1 rather than counting up
                 ' from -3.
                 Assert.Equal(1, Game.MagicNgenzai)
                 Assert.False(Game.MagicNgameo)
                 Game.FunRec(1)
                 Game.FunRec(1)
                 Assert.Equal({3, 3}, {Game.MagicNgenzai, Game.MagicNrkachi})
                 Game.FunRec(-1)
                 Assert.Equal(-1, Game.MagicNgenzai)
                 Game.FunRec(-1)
                 ' The second loss sets the longest losing run to 2, while the longest winning run
                 ' of 3 stays.
                 Assert.Equal({-2, 2, 3}, {Game.MagicNgenzai, Game.MagicNrmake, Game.MagicNrkachi})
                 Game.MagicNKosu = 4
                 Game.FunRec(1)
                 ' A win with 4 cards leaves the largest count at 7 from the earlier 7-card wins.
                 Assert.Equal({1, 7}, {Game.MagicNgenzai, Game.MagicNmaxno})
                 Assert.Equal({4, 2, 4, 2}, {Game.MagicNkachi, Game.MagicNmake, Game.MagicNtkachi, Game.MagicNtmake})
             End Sub)
    End Sub

    <Fact>
    Public Sub ABestTimeIsKeptOnlyWhenFasterOrWhenNoneIsStored()
        Play(Sub()
                 Game.MagicNGmode = 1
                 Game.MagicNtimeout = 3
                 ' With no time stored, 3 s is kept and returned.
                 Assert.Equal(3.0!, Game.FunRec(1))
                 Game.MagicNtimeout = 4
                 ' A slower 4 s returns 0 and leaves 3 s in place.
                 Assert.Equal(0.0!, Game.FunRec(1))
                 Assert.Equal(3.0!, Game.MagicNshtime(0, 7))
                 Game.MagicNtimeout = 2
                 Assert.Equal(2.0!, Game.FunRec(1))
                 ' With MagicNCjun False the best time goes to row 1, kept apart from row 0.
                 Game.MagicNCjun = False
                 Game.MagicNtimeout = 5
                 Assert.Equal(5.0!, Game.FunRec(1))
                 Assert.Equal({2.0!, 5.0!}, {Game.MagicNshtime(0, 7), Game.MagicNshtime(1, 7)})
                 Game.MagicNGmode = 0
                 Game.MagicNtimeout = 1
                 ' Mode 0 stores no time even when it is faster, and FunRec returns 0.
                 Assert.Equal(0.0!, Game.FunRec(1))
                 Assert.Equal(5.0!, Game.MagicNshtime(1, 7))
             End Sub)
    End Sub

    <Fact>
    Public Sub RangeModeDealsDistinctValuesInAscendingOrderOfRank()
        Play(Sub()
                 Game.MagicNCjun = False
                 Game.MagicNKosu = 5
                 Game.MagicNCsta = 10
                 ' 10 to 14 is exactly five values for five cards, so rank r must get 9 + r.
                 Game.MagicNCend = 14
                 Game.SubStart1()
                 Assert.Equal({"10", "11", "12", "13", "14"}, Enumerable.Range(1, 5).Select(Function(r) CellOfRank(r).Text))
                 Game.MagicNCend = 30
                 For n = 1 To 20
                     Game.SubStart1()
                     Dim values = Enumerable.Range(1, 5).Select(Function(r) CInt(CellOfRank(r).Text)).ToList()
                     ' Over 20 deals from 10 to 30, ascending rank must give strictly rising
                     ' values inside the range.
                     Assert.Equal(values.OrderBy(Function(v) v).Distinct(), values)
                     Assert.InRange(values.Min(), 10, 30)
                     Assert.InRange(values.Max(), 10, 30)
                 Next
             End Sub)
    End Sub

End Class
