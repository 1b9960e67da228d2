''' <summary>
''' Builds the appointment report. It loads cAstheniRandevou entries for a date range, either for
''' every AstheniID or for one. Each entry whose KatastasiRandevou is below 3 is copied into the
''' typed dataset and tallied by state. The tallies reach the Total properties only after the loop
''' ends, so they are read after GetAsthenisRandevou returns, and SumTotalRandevou adds three of
''' them.
''' </summary>
Public Class cReportAstheneisRandevou
    ''' <summary>
    ''' Backing fields for the Total properties. They stay zero until GetAsthenisRandevou finishes,
    ''' and they keep the previous call's values if a call throws before the assignments.
    ''' </summary>
    Private _intTotalAstheneis As Integer
    Private _intTotalEkkremoun As Integer
    Private _intTotalPragmatopoiithikan As Integer
    Private _intTotalDenProsilthan As Integer
    Private objDB As DataWrk.cData
    ''' <summary>
    ''' custDS is filled in place: rows are appended to ReportAstheneisRandevou and existing rows
    ''' are left as they are.
    ''' </summary>
    Public Sub GetAsthenisRandevou(ByVal apo As DateTime, ByVal ews As DateTime, ByVal katastasiRand As Integer, _
                                            ByRef custDS As ReportAstheneisRandevouDataset, Optional ByVal AstheniID As String = "-1")
        Dim theRow As ReportAstheneisRandevouDataset.ReportAstheneisRandevouRow
        Dim intTotalPragmat As Integer = 0
        Dim intTotalEkkremoun As Integer = 0
        Dim intTotalDenProsilthan As Integer = 0
        Try
            Dim objAsthWnRandCol As New cAsthenwnRandevouCollection
            objAsthWnRandCol.oDB = objDB
            Dim objDateFunctions As New GenLib.cDateFuncs

            'an AstheniID= "-1" tote exei epileksei oli i mera (An exei epileksei kapoios astheni de mas noiazei to "-1"!)
            If AstheniID = "-1" Then
                ' In the whole-range case the start goes through GetAmericanDate and the end
                ' through MaxDate with time. The single-ID branch below passes apo and ews with
                ' their own times unchanged.
                objAsthWnRandCol.LoadAsthenwnRandevouInCollection(objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)), katastasiRand, "", "")
            Else
                objAsthWnRandCol.LoadAsthenwnRandevouInCollection(AstheniID, objDateFunctions.GetAmericanDateAndTime(apo), objDateFunctions.GetAmericanDateAndTime(ews), katastasiRand)
            End If
            For Each objAsthWnRand As cAstheniRandevou In objAsthWnRandCol
                ' Only states below 3 produce rows. Each added row is then counted under one of
                ' the three named states, and a state below 3 that matches none of them still adds
                ' a row but no count.
                If objAsthWnRand.KatastasiRandevou < 3 Then
                    theRow = custDS.ReportAstheneisRandevou.NewReportAstheneisRandevouRow
                    theRow.ID = objAsthWnRand.IDAstheni
                    theRow.Onoma = objAsthWnRand.AstheniOnoma
                    theRow.Eponimo = objAsthWnRand.AstheniEponimo
                    theRow.Patronimo = objAsthWnRand.AstheniPatronimo
                    theRow.Enarksi = objAsthWnRand.Enarksi
                    theRow.Liksi = objAsthWnRand.Liksi
                    theRow.Katastasi = objAsthWnRand.KatastasiRandevou
                    theRow.Simioseis = objAsthWnRand.Simioseis
                    theRow.TIL1 = objAsthWnRand.AstheniTil1
                    theRow.TIL2 = objAsthWnRand.AstheniTil2
                    theRow.TIL3 = objAsthWnRand.AstheniTil3
                    theRow.TIL4 = objAsthWnRand.AstheniTil4
                    theRow.PERTIL1 = objAsthWnRand.AstheniPerTil1
                    theRow.PERTIL2 = objAsthWnRand.AstheniPerTil2
                    theRow.PERTIL3 = objAsthWnRand.AstheniPerTil3
                    theRow.PERTIL4 = objAsthWnRand.AstheniPerTil4
                    ' The abbreviations may arrive as DBNull, which DirectCast to String cannot
                    ' take, so the typed column is marked null instead.
                    If objAsthWnRand.ProviderAbbreviation Is System.DBNull.Value Then
                        theRow.SetPROVIDER_ABBREVIATIONNull()
                    Else
                        theRow.PROVIDER_ABBREVIATION = DirectCast(objAsthWnRand.ProviderAbbreviation, String)
                    End If
                    If objAsthWnRand.OperatoryAbbreviation Is System.DBNull.Value Then
                        theRow.SetOPERATORY_ABBREVIATIONNull()
                    Else
                        theRow.OPERATORY_ABBREVIATION = DirectCast(objAsthWnRand.OperatoryAbbreviation, String)
                    End If

                    custDS.Tables("ReportAstheneisRandevou").Rows.Add(theRow)
                    Select Case objAsthWnRand.KatastasiRandevou
                        Case KatastasiRandevou.DenProsilthe
                            intTotalDenProsilthan += 1
                        Case KatastasiRandevou.Ekkremei
                            intTotalEkkremoun += 1
                        Case KatastasiRandevou.Pragmatopoihthike
                            intTotalPragmat += 1
                    End Select
                End If
            Next
            TotalDenProsilthan = intTotalDenProsilthan
            TotalEkkremoun = intTotalEkkremoun
            TotalPragmatopoiithikan = intTotalPragmat
            ' TotalAstheneis comes from a separate CountAstheneis query over the whole-range
            ' bounds and katastasiRand, even when a single AstheniID was given, so it need not
            ' match the rows added.
            TotalAstheneis = objAsthWnRandCol.CountAstheneis(objDateFunctions.GetAmericanDate(apo), objDateFunctions.GetAmericanDateAndTime(objDateFunctions.MaxDate(ews)), katastasiRand)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Property TotalAstheneis As Integer
        Get
            TotalAstheneis = _intTotalAstheneis
        End Get
        Set(value As Integer)
            _intTotalAstheneis = value
        End Set
    End Property
    Public Property TotalEkkremoun As Integer
        Get
            TotalEkkremoun = _intTotalEkkremoun
        End Get
        Set(value As Integer)
            _intTotalEkkremoun = value
        End Set
    End Property
    Public Property TotalPragmatopoiithikan As Integer
        Get
            TotalPragmatopoiithikan = _intTotalPragmatopoiithikan
        End Get
        Set(value As Integer)
            _intTotalPragmatopoiithikan = value
        End Set
    End Property
    Public Property TotalDenProsilthan As Integer
        Get
            Return _intTotalDenProsilthan
        End Get
        Set(value As Integer)
            _intTotalDenProsilthan = value
        End Set
    End Property
    ''' <summary>
    ''' Adds the three state tallies. This matches the number of rows added only when every added
    ''' row fell into one of the three counted states.
    ''' </summary>
    Public Function SumTotalRandevou() As Integer
        Return TotalDenProsilthan + TotalEkkremoun + TotalPragmatopoiithikan
    End Function
    Public Sub New(ByVal PubobjDB As DataWrk.cData)
        objDB = PubobjDB
    End Sub
End Class
