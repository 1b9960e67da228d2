''' <summary>
''' The walk of measuring points for one charting order. Each Load method clears the list and fills
''' it with 192 new points: 32 teeth, two surfaces, three point indices 0 to 2. All four orders put
''' the upper jaw (entries 0 to 95) before the lower jaw (entries 96 to 191), and within each jaw
''' the Pareiaka run before the Glwssika run. The position of an entry is the order GetNextMetrisi
''' follows, so moving a line changes where the cursor goes next. The lists are public and can be
''' changed from outside, but the rules stated in these comments hold for the orders the Load
''' methods build.
''' </summary>
Public Class cPerioSeiraMetrisewnCollection
    Inherits List(Of cPerioMetrisi)

    ''' <summary>
    ''' Must be assigned before any Load method runs, since it is Nothing after New. Each Load
    ''' method calls it with the 32 tooth numbers 11 to 18, 21 to 28, 31 to 38 and 41 to 48, six
    ''' times per tooth.
    ''' </summary>
    Public ToothCollection As cToothCollection

    ''' <summary>
    ''' All seven measurement types. Each Load method hands this list to Pareiaka point 0 of every
    ''' tooth and to no other point, so in every order exactly one point per tooth, 32 in all,
    ''' accepts Mobility, Prognosis and Diagnosis. Those 32 points all receive this same list
    ''' instance.
    ''' </summary>
    Private EpitreptesMetriseisAll As New List(Of PerioMetrisi)
    ''' <summary>
    ''' The same seven types less Prognosis, Diagnosis and Mobility, which leaves PocketDepth,
    ''' Recession, AutoCal and Furcation. Every point other than Pareiaka point 0 receives this
    ''' list, including all three Glwssika points of every tooth. All those points share this one
    ''' list instance rather than each getting a list of its own.
    ''' </summary>
    Private EpitreptesMetriseisAllExceptProg_Diag_Mobility As New List(Of PerioMetrisi)

    ''' <summary>
    ''' Builds the two type lists that the Load methods hand to each point. ToothCollection is not
    ''' set here; it stays Nothing until a caller assigns it, and every Load method reads it.
    ''' </summary>
    Public Sub New()
        ' Each Add appends one value, so EpitreptesMetriseisAll ends up holding seven entries in
        ' the order written here, and AddRange below copies them in that same order.
        ' GetNextMetrisi reads these lists only through Contains, which ignores position, so
        ' reordering these seven calls changes no result of GetNextMetrisi. The two lists are
        ' filled only here, once per instance. No Load method adds to them or clears them, so
        ' every Load call passes these same two fields again.
        EpitreptesMetriseisAll.Add(PerioMetrisi.PocketDepth)
        EpitreptesMetriseisAll.Add(PerioMetrisi.Recession)
        EpitreptesMetriseisAll.Add(PerioMetrisi.AutoCal)
        EpitreptesMetriseisAll.Add(PerioMetrisi.Furcation)
        ' Mobility, Prognosis and Diagnosis are the three types that the Remove calls below take
        ' out again. These three lines are therefore what sets the 32 Pareiaka point 0 entries
        ' apart from the other 160. A GetNextMetrisi call with any of these types can only match
        ' one of those 32 entries, and only one of them can be returned from the list. In
        ' LoadSeiraMetrisewnAristera these are entries 0, 3, 6 and so on.
        EpitreptesMetriseisAll.Add(PerioMetrisi.Mobility)
        EpitreptesMetriseisAll.Add(PerioMetrisi.Prognosis)
        ' Diagnosis is the last of the seven, so EpitreptesMetriseisAll.Count is 7 after this
        ' call. AddRange below copies all seven before any is removed, so the second list briefly
        ' equals the first.
        EpitreptesMetriseisAll.Add(PerioMetrisi.Diagnosis)

        ' The second list is built by copying the first and removing three types, so it always
        ' equals the first list minus those three. A type added to EpitreptesMetriseisAll above
        ' also reaches every other point, unless it is removed below as well.
        EpitreptesMetriseisAllExceptProg_Diag_Mobility.AddRange(EpitreptesMetriseisAll)
        ' List.Remove drops only the first equal entry and returns False when there is none. Each
        ' type is added once above, so each of these three calls removes exactly one entry, and
        ' the list ends with four.
        EpitreptesMetriseisAllExceptProg_Diag_Mobility.Remove(PerioMetrisi.Prognosis)
        ' Each Remove compares by the default equality of PerioMetrisi, so it finds the single
        ' value added above. After the Prognosis call the list holds six entries, after this call
        ' five, and after the next call four. The three calls do not depend on one another, so
        ' their order has no effect on the result. The remaining entries keep their relative
        ' order: PocketDepth, Recession, AutoCal, Furcation.
        EpitreptesMetriseisAllExceptProg_Diag_Mobility.Remove(PerioMetrisi.Diagnosis)
        ' When New returns, both type lists are ready but the collection holds no points, because
        ' nothing here calls a Load method. GetNextMetrisi on a fresh instance runs its outer loop
        ' zero times and returns its argument. That is the same result as at the end of a walk, so
        ' the two cases cannot be told apart from the return value alone.
        EpitreptesMetriseisAllExceptProg_Diag_Mobility.Remove(PerioMetrisi.Mobility)
    End Sub

    ''' <summary>
    ''' A snake order that turns around on the last tooth of each run. Upper Pareiaka goes 18 to 11,
    ''' then 21 to 28, with points 0, 1, 2. Upper Glwssika comes back from 28 to 21, then 11 to 18,
    ''' with points 2, 1, 0. Lower Pareiaka goes 48 to 41, then 31 to 38, with points 0, 1, 2. Lower
    ''' Glwssika comes back from 38 to 31, then 41 to 48, with points 2, 1, 0. The point order
    ''' within a tooth reverses with the direction of travel.
    ''' </summary>
    Public Sub LoadSeiraMetrisewnAristera()
        'Epano 18 parEia
        Me.Clear()
        ' Point 0 of each Pareiaka triple gets the full list. On this run it is the first of the
        ' three entries, because the points go 0, 1, 2.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 1. PocketDepth, Recession, AutoCal and Furcation are in every point's list, so a
        ' query with one of those four, from any entry except the last, returns the entry right
        ' after it. From entry 0 it comes here, and from here it goes to entry 2. A Mobility query
        ' passed with this point finds no match, because the Contains test in GetNextMetrisi fails
        ' on this entry, and this is the only entry with this tooth, surface and index.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 3. On this run the k-th tooth counted from 18 (k starting at 0) fills entries 3k
        ' to 3k + 2, with point 0 first. The full-list points therefore sit at 0, 3, 6 and so on,
        ' up to 45 for tooth 28. Passing EpitreptesMetriseisAll to tooth 18 point 1 as well would
        ' make a Mobility query from entry 0 stop at entry 1 instead of here.
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 15, tooth 13 point 0, the sixth tooth of the run (k = 5, and 3 × 5 = 15).
        ' Inserting or deleting any Add above shifts this entry and every later one by the same
        ' amount. That changes the entry numbers quoted in these comments, but GetNextMetrisi
        ' still finds the current point, because it locates it by tooth, surface and index rather
        ' than by position.
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 21, tooth 11 point 0. A Mobility query from here returns entry 24, tooth 21 point
        ' 0, three entries on, exactly as between any two neighbouring teeth of this run. The step
        ' from the 1x group to the 2x group needs no special handling. In
        ' LoadSeiraMetrisewn_18_11__28_21 the same query from tooth 11 point 0 moves five entries
        ' instead, because the next tooth there is 28, with its point 0 last.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The run crosses from tooth 11 to tooth 21 here and keeps the same point order 0, 1, 2.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 27, tooth 22 point 0 (k = 9). Teeth 21 to 28 are added in ascending order, while
        ' 18 to 11 went in descending order. Along the whole run the second digit therefore falls
        ' from 8 to 1 and then rises from 1 to 8. A Furcation query from entry 26, tooth 21 point
        ' 2, comes here.
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 46. A PocketDepth query from tooth 28 point 0 at entry 45 moves only to this
        ' entry. A Mobility query from that same point travels fifty-one entries, to the lower
        ' jaw. The same point therefore gives very different step lengths depending only on the
        ' type carried by the argument.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper Pareiaka point (entry 47). The next entry is tooth 28 Glwssika
        ' point 2, so the walk turns around on tooth 28 instead of going back to 18. On that
        ' return run no point takes the full list.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        'glwssika (apo 28 ews 18)
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 49. The Pareiaka run ends at entry 47 and the Glwssika run begins at entry 48 on
        ' the same tooth 28. A PocketDepth query from tooth 28 Pareiaka point 2 therefore returns
        ' tooth 28 Glwssika point 2, and the next query returns this point 1. On this run, point p
        ' of the k-th tooth counted from 28 sits at entry 48 + 3k + (2 - p). For example, tooth 27
        ' point 0 is at 48 + 3 + 2 = 53.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 50, Glwssika point 0 of tooth 28. It has the same MetrisiIndex as the Pareiaka
        ' point 0 at entry 45, but the match test also compares Epifaneia. A Mobility query built
        ' with Glwssika and index 0 on tooth 28 therefore gets its argument back. One built with
        ' Pareiaka and index 0 matches at entry 45.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 71, the last Glwssika point of the 2x group. Tooth 21 is the eighth tooth counted
        ' from 28, so its point 0 is at 48 + 3 × 7 + 2 = 71. The next entry moves to tooth 11, so
        ' a PocketDepth query from here crosses between the two groups, just as the Pareiaka run
        ' does between entries 23 and 24.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Crosses from tooth 21 back to tooth 11 and runs on to 18, where the upper jaw ends.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 73. From tooth 11 onward the tooth numbers rise again, 11 to 18, while the point
        ' order stays 2, 1, 0, as it was on 28 to 21. In this method the point order follows the
        ' surface rather than whether the tooth numbers rise or fall. Pareiaka always uses 0, 1, 2
        ' and Glwssika always uses 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 94. Tooth 18 is the sixteenth tooth counted from 28 on this run, so its points 2,
        ' 1, 0 fill entries 93, 94 and 95. Tooth 18 is therefore visited at both ends of the upper
        ' half, at entries 0 to 2 and 93 to 95. GetNextMetrisi keeps the two visits apart by
        ' Epifaneia.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper entry (entry 95). The next one, tooth 48 Pareiaka point 0, starts
        ' the lower jaw at 48 rather than at 38, so here the cursor jumps from tooth 18 to tooth
        ' 48.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        'Katw 38 parEia
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' The lower Pareiaka run goes 48 to 41, then 31 to 38, with points 0, 1, 2 and the full
        ' list on point 0, the same pattern as the upper Pareiaka run.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 119, the last point of the 4x group on this run. Tooth 41 is the eighth tooth from
        ' 48, so its triple is 96 + 21 to 96 + 23. The lower Pareiaka layout mirrors the upper
        ' one, with 48 in place of 18 and 31 in place of 21. Entry numbers here are therefore
        ' those of the upper run plus 96.
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Crosses from tooth 41 to tooth 31 with the same point order.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 121. Mobility from tooth 41 point 0 at entry 117 comes to tooth 31 point 0 at
        ' entry 120, three entries on. The following step reaches tooth 32 point 0 at entry 123.
        ' This three-entry rhythm holds up to tooth 38 point 0 at entry 141.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' There is no separate heading: the lower Glwssika run starts right after tooth 38 point
        ' 2, on the same tooth. It turns back the way the upper jaw does at tooth 28, running 38
        ' to 31, then 41 to 48, with points 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 145. On the lower Glwssika run the k-th tooth counted from 38 fills 144 + 3k to
        ' 144 + 3k + 2, with point 2 first. This is the same shape as the upper Glwssika run at 48
        ' + 3k. Tooth 31 is k = 7, so its points are 165 to 167, and tooth 41 follows at 168.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 168, where the lower Glwssika run crosses from tooth 31 to tooth 41 with the point
        ' order unchanged. GetNextMetrisi has no knowledge of groups and simply takes the next
        ' list entry. Reordering these Add lines therefore changes only which entry a PocketDepth
        ' query returns from entry 167.
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 190. A PocketDepth query from here returns entry 191, tooth 48 Glwssika point 0. A
        ' further query from that point returns its argument, because no j remains after i = 191.
        ' The walk ends on tooth 48, the same tooth on which the lower Pareiaka run began at entry
        ' 96.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is entry 191, the end of the walk. GetNextMetrisi returns its argument from here
        ' for every type.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
    End Sub

    ''' <summary>
    ''' Each of the four surface blocks here is the matching block of LoadSeiraMetrisewnAristera
    ''' read backwards. Upper Pareiaka goes 28 to 21, then 11 to 18, with points 2, 1, 0. Upper
    ''' Glwssika goes 18 to 11, then 21 to 28, with 0, 1, 2. Lower Pareiaka goes 38 to 31, then 41
    ''' to 48, with 2, 1, 0. Lower Glwssika goes 48 to 41, then 31 to 38, with 0, 1, 2. The block
    ''' order itself stays the same: upper before lower, and Pareiaka before Glwssika.
    ''' </summary>
    Public Sub LoadSeiraMetrisewnDeksia()
        ' Clearing first makes the call replace the walk rather than append another 192 points
        ' after the old ones. With both sets present, a forward search starting in the first set
        ' would run on into the second.
        Me.Clear()

        ' Entry 0 is tooth 28 Pareiaka point 2, so unlike LoadSeiraMetrisewnAristera this walk
        ' does not begin on a full-list point. On this run, point p of the k-th tooth counted from
        ' 28 sits at entry 3k + (2 - p). That puts point 0 at entries 2, 5, 8 and so on, up to 47
        ' for tooth 18 (k = 15).
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 1. A Furcation query from entry 0 returns this point, and the next query returns
        ' entry 2, tooth 28 point 0. The four common types therefore move through the points of a
        ' tooth in the order the Load method adds them, here 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Here point 0, the only one with the full list, is the last entry of each triple.
        ' Mobility therefore steps from entry 2 (tooth 28) to entry 5 (tooth 27) and on in steps
        ' of three along this run. Asked from entry 0 or 1, Mobility finds no match at all.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 3. A PocketDepth query from tooth 28 point 0 at entry 2 returns tooth 27 point 2
        ' here. In this order the step between teeth goes from point 0 of one tooth to point 2 of
        ' the next. LoadSeiraMetrisewnAristera does the reverse on its Pareiaka runs, stepping
        ' from point 2 to point 0.
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 23, tooth 21 point 0 (k = 7, and 3 × 7 + 2 = 23). Mobility from here goes to tooth
        ' 11 point 0 at entry 26, again three entries on. The crossing between the 2x and 1x
        ' groups keeps the same spacing as within a group.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Crosses from tooth 21 to tooth 11, keeping the point order 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 26. From tooth 11 the run climbs to 18 while the point order stays 2, 1, 0, as it
        ' was on 28 to 21. In this method the Pareiaka surface always uses 2, 1, 0 and the
        ' Glwssika surface always uses 0, 1, 2, whether the tooth numbers rise or fall.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 46. After tooth 18 point 0 at entry 47, no entry up to 97 accepts the three
        ' restricted types. A query with one of them from entry 47 therefore passes over fifty
        ' entries in one call. That is the same fifty-entry skip that LoadSeiraMetrisewnAristera
        ' makes after entry 45, but here it starts and ends two entries later.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The upper Pareiaka run ends on tooth 18 point 0, and the Glwssika run starts on the same
        ' tooth with point 0, so this order turns at 18 rather than at 28.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))

        'Epano 18-28 glwssika
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 49. A PocketDepth query from tooth 18 Pareiaka point 0 at entry 47 returns tooth
        ' 18 Glwssika point 0 at entry 48, and the next query returns this point 1. The turn keeps
        ' index 0 on both sides. On this run, point p of the k-th tooth counted from 18 sits at
        ' entry 48 + 3k + p.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 72, the first 2x tooth on this Glwssika run (48 + 3 × 8 = 72). Tooth 11 point 2 at
        ' entry 71 comes just before it, so the run crosses between the groups without restarting
        ' the point order.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 94. In this order tooth 28 sits at both ends of the upper half, at entries 0 to 2
        ' on Pareiaka and 93 to 95 on Glwssika. This mirrors LoadSeiraMetrisewnAristera, where
        ' tooth 18 holds both ends.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper entry (entry 95). The lower jaw starts next at tooth 38 Pareiaka
        ' point 2, with the full list again on the last entry of each triple.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        'Katw 38 parEia
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 97. A PocketDepth query from entry 95, tooth 28 Glwssika point 2, returns tooth 38
        ' Pareiaka point 2 at entry 96, and then this point. The jump from tooth 28 to tooth 38 is
        ' this order's seam between the upper and lower jaws. LoadSeiraMetrisewnAristera makes its
        ' seam from tooth 18 to tooth 48 instead.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 98, the first lower full-list point. The lower Pareiaka run repeats the upper
        ' layout shifted by 96. Point 0 of the k-th tooth counted from 38 is therefore at 96 + 3k
        ' + 2, which puts tooth 48 (k = 15) at entry 143.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 120, where the lower Pareiaka run crosses from tooth 31 (entries 117 to 119) to
        ' tooth 41. Mobility from tooth 31 point 0 at entry 119 comes to tooth 41 point 0 at entry
        ' 122.
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 142. This order ends each Pareiaka triple with point 0, and the Glwssika run
        ' starts with point 0 on the same tooth. Entries 143 and 144 are therefore both point 0 of
        ' tooth 48. They differ only in Epifaneia and in which list they hold.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The lower Pareiaka run ends on tooth 48 point 0. The Glwssika run starts on the same
        ' tooth with point 0 and runs 48 to 41, then 31 to 38.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))

        'Katw 38-48 glwssika
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 145. On this run, point p of the k-th tooth counted from 48 sits at entry 144 + 3k
        ' + p. Tooth 41 (k = 7) therefore fills entries 165 to 167, and tooth 31 starts at 168.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 168. A PocketDepth query from tooth 41 point 2 at entry 167 lands here, on tooth
        ' 31 point 0. The crossing between the 4x and 3x groups keeps the point order 0, 1, 2 on
        ' this surface.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 190. The next entry, tooth 38 point 2, closes this walk, so any query from it
        ' returns its argument. LoadSeiraMetrisewnAristera ends on tooth 48. This order ends on
        ' tooth 38, where its lower Pareiaka run also began, at entry 96.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is entry 191, the end of this walk.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
    End Sub

    ''' <summary>
    ''' Every run here goes in two halves that both start at the tooth with the higher second digit.
    ''' The upper Pareiaka run goes 18 to 11 with points 0, 1, 2, then 28 to 21 with points 2, 1, 0,
    ''' and the upper Glwssika run repeats that pattern. Both lower runs go 48 to 41, then 38 to 31,
    ''' the same way. Unlike the other orders, no run turns on a tooth. After tooth 11 or 41 the
    ''' cursor jumps to tooth 28 or 38, and each Glwssika run starts again at 18 or 48.
    ''' </summary>
    Public Sub LoadSeiraMetrisewn_18_11__28_21()
        ' Replaces any earlier walk, as in the other Load methods.
        Me.Clear()
        ' In this first half the points go 0, 1, 2, so the full-list point 0 leads each triple.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' Entry 1. Entries 0 to 23 here, teeth 18 to 11 with points 0, 1, 2, are written the same
        ' as entries 0 to 23 of LoadSeiraMetrisewnAristera. Any query that starts and ends inside
        ' that stretch gives the same entry numbers in both orders. The two orders part at entry
        ' 24, which is tooth 21 point 0 there and tooth 28 point 2 here.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 21, tooth 11 point 0. Tooth 11 is the last tooth of the first half. The next entry
        ' on this surface is not the next number but tooth 28, at the far end of the 2x group.
        ' GetNextMetrisi follows that jump like any other step, since it compares teeth only by
        ' ToothID equality.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        ' Jumps from tooth 11 to tooth 28. From here the point order is 2, 1, 0, so point 0, the
        ' full-list point, is the last of each triple in this half and the first in the half
        ' above. Mobility steps from tooth 11 point 0 (entry 21) to tooth 28 point 0 (entry 26).
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 25. In this half, point p of the k-th tooth counted from 28 sits at entry 24 + 3k
        ' + (2 - p). Tooth 28 therefore spans entries 24 to 26, and tooth 21 (k = 7) spans 45 to
        ' 47, with its point 0 last at 47.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 28. From tooth 28 point 0 at entry 26, Mobility steps three entries to tooth 27
        ' point 0 at entry 29. It keeps that spacing down to tooth 21 point 0 at entry 47. Across
        ' the upper Pareiaka run the spacing is therefore three, then five once at the jump, then
        ' three again.
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 46. A Diagnosis query from tooth 21 point 0 at entry 47 passes the whole upper
        ' Glwssika run, entries 48 to 95. It returns tooth 48 point 0 at entry 96, forty-nine
        ' entries on. The same kind of query from tooth 28 point 0 in LoadSeiraMetrisewnAristera
        ' travels fifty-one entries.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The upper Pareiaka run ends on tooth 21 point 0, and the Glwssika run starts back at
        ' tooth 18 point 0.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))

        'Epano 18 ews 28 glwssika
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 49. A PocketDepth query from tooth 21 Pareiaka point 0 at entry 47 returns tooth
        ' 18 Glwssika point 0 at entry 48. Here the change of surface also moves from tooth 21 to
        ' tooth 18, which no other Load method does on this seam. Up to tooth 11, point p of the
        ' k-th tooth counted from 18 sits at entry 48 + 3k + p.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 69, tooth 11 point 0 (48 + 3 × 7 = 69). Two entries later the run jumps from tooth
        ' 11 to tooth 28, exactly as the Pareiaka run does between entries 23 and 24. Both upper
        ' surfaces therefore follow one tooth sequence, with Glwssika shifted by 48.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The same jump from tooth 11 to tooth 28 as on the Pareiaka run, with the points again in
        ' the order 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 73. Tooth 28 appears in this order at entries 24 to 26 and again at 72 to 74, and
        ' point 1 exists in both places. The Epifaneia test in GetNextMetrisi is what places a
        ' query from this point here and not at entry 25.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 94. The upper half ends two entries on, with tooth 21 Glwssika point 0 at entry
        ' 95. A PocketDepth query from there returns tooth 48 Pareiaka point 0 at entry 96, a jump
        ' from tooth 21 to tooth 48.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper entry (entry 95). The lower jaw starts at tooth 48 Pareiaka point
        ' 0.
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        'Katw 38-48 parEia
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        ' The lower jaw follows the upper pattern: 48 to 41 with points 0, 1, 2 and the full list
        ' on point 0, then 38 to 31 with 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 98. From here to entry 119 the lower Pareiaka run repeats the upper layout of
        ' entries 0 to 23, shifted by 96 and with 4x teeth in place of 1x teeth. Tooth 41 point 0
        ' therefore sits at 96 + 21 = 117.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 117, tooth 41 point 0. Mobility from here skips tooth 41 points 1 and 2 and tooth
        ' 38 points 2 and 1. It returns tooth 38 point 0 at entry 122, the same five-entry step
        ' that the upper jaw takes from entry 21 to entry 26.
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        ' Jumps from tooth 41 to tooth 38. Point 0, with the full list, is again last in each
        ' triple.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 121. In the second half of the lower Pareiaka run, point p of the k-th tooth
        ' counted from 38 sits at entry 120 + 3k + (2 - p). Tooth 31 (k = 7) therefore ends the
        ' run at entry 143, with point 0.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 143, the last full-list point of this walk. A Prognosis query from here finds only
        ' Glwssika points in entries 144 to 191, so it returns its argument. For the three
        ' restricted types this order therefore ends on tooth 31 Pareiaka. PocketDepth still
        ' reaches tooth 31 Glwssika point 0 at entry 191.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))

        'Katw 38-48 glwssika
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The lower Glwssika run starts again at tooth 48 after the Pareiaka run ended on tooth
        ' 31.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 146. A PocketDepth query from tooth 31 Pareiaka point 0 at entry 143 returns tooth
        ' 48 Glwssika point 0 at entry 144. This is the lower counterpart of the jump from tooth
        ' 21 to tooth 18 at entries 47 and 48. In this half of the run, point p of the k-th tooth
        ' counted from 48 sits at entry 144 + 3k + p.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 167. The next entry, tooth 38 point 2, begins the last group. Entries 167 and 168
        ' both carry MetrisiIndex 2 although they lie on different teeth, 41 and 38. Only the
        ' Tooth comparison tells them apart.
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The same jump from tooth 41 to tooth 38 as on the Pareiaka run, with the points in the
        ' order 2, 1, 0.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 169. Here point p of the k-th tooth counted from 38 sits at entry 168 + 3k + (2 -
        ' p), the layout of entries 120 to 143 moved up by 48. Tooth 31 (k = 7) therefore ends at
        ' entry 191, with point 0.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 190. This order ends its upper half on tooth 21 and its lower half on tooth 31,
        ' the teeth where the second halves of the runs finish. LoadSeiraMetrisewnAristera ends
        ' its halves on teeth 18 and 48 instead.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is entry 191, the end of this walk.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
    End Sub

    ''' <summary>
    ''' The upper half (entries 0 to 95) is the same sequence as in LoadSeiraMetrisewnAristera, and
    ''' the lower half (entries 96 to 191) the same as in LoadSeiraMetrisewnDeksia. The lines are
    ''' written out separately here, so a change to one copy does not reach the others. The upper
    ''' Pareiaka run goes 18 to 28 with points 0, 1, 2, turning at tooth 28 for Glwssika 28 to 18
    ''' with 2, 1, 0. The lower Pareiaka run goes 38 to 48 with 2, 1, 0, turning at tooth 48 for
    ''' Glwssika 48 to 38 with 0, 1, 2.
    ''' </summary>
    Public Sub LoadSeiraMetrisewn_18_28__28_18__38_48__48_38()
        ' Replaces any earlier walk, as in the other Load methods.
        Me.Clear()
        ' Entry 0, tooth 18 point 0. Entries 0 to 95 below match those of
        ' LoadSeiraMetrisewnAristera one for one. The upper-jaw entry numbers given there
        ' therefore hold here too, such as tooth 28 point 0 at 45 and tooth 18 Glwssika point 0 at
        ' 95.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 21, tooth 11 point 0. Mobility from here reaches tooth 21 point 0 at entry 24,
        ' then entries 27 and 30, and so on to 45 at tooth 28. These are the same three-entry
        ' steps as in LoadSeiraMetrisewnAristera.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 45. A Mobility query from here passes the 52 entries 46 to 97 and returns tooth 38
        ' point 0 at entry 98. That is two entries further than the same query goes in
        ' LoadSeiraMetrisewnAristera, where tooth 48 point 0 sits at entry 96 and leads its
        ' triple.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper Pareiaka point. The walk turns on tooth 28 to Glwssika point 2
        ' and comes back to 18.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        'glwssika (apo 28 ews 18)
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 49. The turn on tooth 28 goes from Pareiaka point 2 at entry 47 to Glwssika point
        ' 2 at entry 48, so a PocketDepth query keeps index 2 across the change of surface. In the
        ' lower jaw of this order the turn on tooth 48 keeps index 0 instead.
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(28), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(27), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(26), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(25), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(24), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(23), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(22), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(21), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 72. The run crosses from tooth 21 point 0 at entry 71 to tooth 11 point 2 here.
        ' From tooth 11 to 18 the Glwssika points keep the order 2, 1, 0, so tooth 18 point 0 is
        ' the final upper entry, at 95.
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(11), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(12), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(13), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(14), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(15), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(16), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(17), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 94. After tooth 18 Glwssika point 0 at entry 95, a PocketDepth query returns tooth
        ' 38 Pareiaka point 2 at entry 96, not tooth 48 point 0 as in LoadSeiraMetrisewnAristera.
        ' Entry 96 is the first place where these two orders differ.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' This is the last upper entry (entry 95). The lower jaw starts at tooth 38, with the
        ' full-list point 0 last in each triple from here on.
        Me.Add(New cPerioMetrisi(ToothCollection(18), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))

        'Katw 38 ews 48 parEia
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 97. From here on the entries equal entries 96 to 191 of LoadSeiraMetrisewnDeksia
        ' one for one. On this run, point p of the k-th tooth counted from 38 sits at entry 96 +
        ' 3k + (2 - p), which puts tooth 48 point 0 at 143.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 119, tooth 31 point 0 (k = 7). Mobility from here returns tooth 41 point 0 at
        ' entry 122, crossing from the 3x group to the 4x group with the usual three-entry step.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 142. Tooth 48 point 0 at entry 143 is the last point in this walk that accepts
        ' Mobility, Prognosis or Diagnosis. Across this order those three types visit sixteen
        ' upper points, entries 0 to 45, and sixteen lower points, entries 98 to 143, 32 in all.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' The lower Pareiaka run ends on tooth 48 point 0. The Glwssika run starts on the same
        ' tooth with point 0 and runs back to 38.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Pareiaka, 0, EpitreptesMetriseisAll))
        'glwssika
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 145. A PocketDepth query from tooth 48 Pareiaka point 0 at entry 143 returns tooth
        ' 48 Glwssika point 0 at entry 144, and then this point. The Glwssika run places point p
        ' of the k-th tooth counted from 48 at entry 144 + 3k + p.
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(48), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(47), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(46), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(45), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(44), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(43), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(42), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(41), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 168, reached from tooth 41 point 2 at entry 167. The lower Glwssika run crosses
        ' back to the 3x group here and climbs to tooth 38. This order therefore ends its lower
        ' jaw on the tooth where that jaw started, at entry 96.
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(31), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(32), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(33), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(34), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(35), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(36), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(37), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 0, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 1, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
        ' Entry 191, the final point. A query of any type from here compares all 192 entries,
        ' matches only at i = 191, finds no j after it and returns its argument. The argument also
        ' comes back unchanged for a point that is not in this walk at all.
        Me.Add(New cPerioMetrisi(ToothCollection(38), Epifaneia.Glwssika, 2, EpitreptesMetriseisAllExceptProg_Diag_Mobility))
    End Sub

    ''' <summary>
    ''' Returns the next point in the loaded walk that accepts the measurement type carried by
    ''' CurrentMetrisi, passing over points that do not accept it. The current point is found by
    ''' tooth ID, surface and point index, not by reference. A point built by an earlier Load call,
    ''' or one not taken from this list at all, therefore still finds its place in the walk loaded
    ''' now. There is no wrap-around to the start: when nothing later accepts the type, the argument
    ''' itself comes back, so a caller can detect the end by comparing the result with what it
    ''' passed in. MetrisiEnum is read from the argument only, and nothing is set on the point
    ''' returned.
    ''' </summary>
    Public Function GetNextMetrisi(ByVal CurrentMetrisi As cPerioMetrisi) As cPerioMetrisi
        ' The outer loop does not stop at the match. When the forward search finds nothing, the
        ' remaining entries are still compared before the argument is returned, so a call costs up
        ' to one pass over all 192 entries.
        For i As Integer = 0 To Count - 1
            ' The match also requires this entry to accept the current type, so an entry whose
            ' list lacks the type is never treated as the current point. In the orders built here
            ' that means Mobility, Prognosis or Diagnosis asked from any point other than a
            ' Pareiaka point 0 finds no match, and the argument is returned unchanged. Each
            ' combination of tooth, surface and point index occurs once in every order built here,
            ' so at most one i passes this test.
            If Me(i).Tooth.ToothID = CurrentMetrisi.Tooth.ToothID And
                Me(i).Epifaneia = CurrentMetrisi.Epifaneia And
                Me(i).MetrisiIndex = CurrentMetrisi.MetrisiIndex And
                Me(i).DiathesimesMetriseis.Contains(CurrentMetrisi.MetrisiEnum) Then
                ' The search only looks ahead, starting at i + 1. Example with
                ' LoadSeiraMetrisewnAristera: from tooth 18 Pareiaka point 0 with PocketDepth the
                ' result is entry 1, tooth 18 point 1. With Mobility, entries 1 and 2 lack it, and
                ' entry 3, tooth 17 Pareiaka point 0, is returned.
                If i < Count - 1 Then
                    ' The guard above lets this loop run only when i is below Count - 1, at most
                    ' 190 for a full walk, and j never passes Count - 1, so Me(j) stays inside the
                    ' list. In the outer test, And evaluates all four comparisons for every entry,
                    ' so each iteration reads CurrentMetrisi.Tooth and calls Contains even when
                    ' ToothID already differs. With a Nothing argument and a non-empty list, the
                    ' first iteration throws. With an empty list, the argument comes back as
                    ' passed, whether or not it is Nothing.
                    For j As Integer = i + 1 To Count - 1
                        ' Only points that accept the current type can be returned. Mobility,
                        ' Prognosis and Diagnosis therefore hop from one Pareiaka point 0 to the
                        ' next and pass over every Glwssika point. Example in
                        ' LoadSeiraMetrisewnAristera: from tooth 28 Pareiaka point 0 (entry 45),
                        ' entries 46 to 95 are skipped and tooth 48 Pareiaka point 0 (entry 96) is
                        ' returned.
                        If Me(j).DiathesimesMetriseis.Contains(CurrentMetrisi.MetrisiEnum) Then
                            ' This is the element of the list itself. After the next Load call
                            ' clears the list it is no longer an element, though this method can
                            ' still place it by its tooth, surface and index.
                            Return Me(j)
                        End If
                    Next
                End If
            End If
        Next
        ' Reached when the list is empty, when no entry matches the argument, or when no entry
        ' after the match accepts the type. In LoadSeiraMetrisewnAristera, Mobility at tooth 38
        ' Pareiaka point 0 (entry 141) gets itself back, because the 50 entries after it are tooth
        ' 38 points 1 and 2 and the whole lower Glwssika run, none of which take Mobility. In
        ' LoadSeiraMetrisewnDeksia the same happens from tooth 48 Pareiaka point 0 (entry 143).
        ' Any type asked from entry 191 also gets its argument back.
        Return CurrentMetrisi
    End Function
End Class
