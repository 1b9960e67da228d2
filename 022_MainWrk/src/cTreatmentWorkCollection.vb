' Loads the treatment works of one category into a typed list, using a data reader over the
' TreatmentWorks table. Each load first adds a "without selection" placeholder with WorkCategory
' 0. If the category is 0, the list holds only that placeholder. The Finally block closes the
' reader and disposes the command whether the load ends normally, early or with an exception.
Imports DataWrk

Public Class cTreatmentWorkCollection
    Inherits CollectionBase


    Public Sub Add(ByVal oTreatmentWork As cTreatmentWork)
        Me.List.Add(oTreatmentWork)
    End Sub


    Default Public Property Item(ByVal iIndex As Integer) As cTreatmentWork
        Get
            Return Me.List.Item(iIndex)
        End Get
        Set(ByVal value As cTreatmentWork)
            Me.List.Item(iIndex) = value
        End Set
    End Property


    ''' <summary>
    ''' The database object and the resource manager are passed on each call, not kept. Every work
    ''' object created here is given the same database object.
    ''' </summary>
    Public Sub LoadCollection(ByVal TreatmentWorkCategory As Integer, ByVal objDB As cData, ByVal rm As System.Resources.ResourceManager)
        Dim orowTreatmentWork As cTreatmentWork
        Dim cmdTreatmentWorkCmd As System.Data.IDbCommand = Nothing
        Dim odrTreatmentWork As System.Data.IDataReader = Nothing
        ' The category is an Integer, so only its digits enter the text. For example, 3 gives "...
        ' WHERE WorkCategory = 3 ORDER BY Description Asc".
        Dim strQuery As String = "SELECT * FROM TreatmentWorks Where WorkCategory = " & TreatmentWorkCategory & " ORDER BY Description Asc"

        Me.List.Clear()

        Try

            ' Only the description and category are set on the placeholder, so it stays distinct
            ' from the loaded works.
            orowTreatmentWork = New cTreatmentWork(objDB)

            With orowTreatmentWork
                .Description = rm.GetString("WITHOUT_SELECTION")
                .WorkCategory = 0
            End With

            Me.Add(orowTreatmentWork)

            ' Exit Sub inside Try still runs Finally. There, both the reader and the command are
            ' still Nothing, so no cleanup happens.
            If TreatmentWorkCategory = 0 Then Exit Sub

            ' After this call, Finally disposes cmdTreatmentWorkCmd if it is not Nothing.
            odrTreatmentWork = objDB.GetDataReader(strQuery, cmdTreatmentWorkCmd)

            While odrTreatmentWork.Read()

                orowTreatmentWork = New cTreatmentWork(objDB)

                With orowTreatmentWork
                    ' Appending "" turns a DBNull column into an empty string before it is
                    ' assigned. Any conversion to the property's type then happens implicitly.
                    .ID = odrTreatmentWork.Item("ID") & ""
                    .Description = odrTreatmentWork.Item("Description") & ""
                    .DesignStyle = odrTreatmentWork.Item("DesignStyle") & ""
                    .WorkCategory = odrTreatmentWork.Item("WorkCategory") & ""
                    .Price = odrTreatmentWork.Item("Price") & ""
                    .LastSelected = odrTreatmentWork.Item("LastSelected") & ""
                    .exeiImage = odrTreatmentWork.Item("exeiImage") & ""
                    .DashStyle = odrTreatmentWork.Item("dashstyle") & ""
                    .XrwmaYparxousa = odrTreatmentWork.Item("XrwmaYparxousa") & ""
                    .XrwmaPlano = odrTreatmentWork.Item("XrwmaPlano") & ""

                    .Gemisma = odrTreatmentWork.Item("Gemisma") & ""
                    .Brush = odrTreatmentWork.Item("Brush") & ""
                    .TransparentGemismatos = odrTreatmentWork.Item("PosostoTransparent") & ""
                    .Perigramma = odrTreatmentWork.Item("Perigramma") & ""
                    .SxedioBrushDashColor = odrTreatmentWork.Item("SxedioBrushDashColor") & ""
                    .YparxousaBrushDashColor = odrTreatmentWork.Item("YparxousaBrushDashColor") & ""
                    .AutoXrewsiAstheni = odrTreatmentWork.Item("AutoXrewsi") & ""
                    .TransparentPerigrammatos = odrTreatmentWork.Item("PosostoTransparentPerigramma") & ""
                    .YparxousaPerigrammaColor = odrTreatmentWork.Item("YparxousaPerigrammaColor") & ""
                    .SxedioPerigrammaColor = odrTreatmentWork.Item("SxedioPerigrammaColor") & ""
                    .BrushDashColorTrancparency = odrTreatmentWork.Item("BrushDashColorTransparency") & ""
                    .EpilogiGefyras = odrTreatmentWork.Item("EpilogiGefyras") & ""

                    .AllouPerigrammaColor = odrTreatmentWork.Item("AllouPerigrammaColor") & ""
                    .AllouBrushDashColor = odrTreatmentWork.Item("AllouBrushDashColor") & ""

                    .XrwmaAllou = odrTreatmentWork.Item("XrwmaAllou") & ""
                    ' These four columns are assigned without & "", so a DBNull value here is not
                    ' turned into a string.
                    .AllwaysVisible = odrTreatmentWork.Item("ALLWAYS_VISIBLE")
                    .ErgasiaFragmou = odrTreatmentWork.Item("ERGASIA_FRAGMOY")
                    .EmfanisiStoEvros = odrTreatmentWork.Item("EMFANISI_STO_EVROS")
                    .SxediasiTouEvrous = odrTreatmentWork.Item("SXEDIASI_TOU_EVROUS")
                End With

                Me.Add(orowTreatmentWork)

            End While

            odrTreatmentWork.Close()

        Catch Exp As Exception
            Throw Exp
        Finally
            ' The reader is closed and disposed here only if it is still open. That case arises
            ' when a read or an assignment throws before the Close call above.
            If Not odrTreatmentWork Is Nothing Then
                If Not odrTreatmentWork.IsClosed Then
                    odrTreatmentWork.Close()
                    odrTreatmentWork.Dispose()
                End If
            End If
            ' The command is disposed on every path once it has been set.
            If Not cmdTreatmentWorkCmd Is Nothing Then
                cmdTreatmentWorkCmd.Dispose()
            End If
        End Try

    End Sub

End Class
