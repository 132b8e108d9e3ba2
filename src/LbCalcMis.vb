' Holds module-wide limits, counters and arrays for the calculation routines. FixDialTime turns a
' record's start and end times into seven durations in tenths of an hour, and seven night flags.
' It writes into caller-supplied arrays with at least seven entries.
Imports System.Math
Imports ADODB

Partial Module LbCalcMis
    Const ApolDat As String = "12/11/2012"
    Const MaxApod As Integer = 200000 'Μέγιστο όριο άρθρων σε πίνακα γιά καθηγητή
    Dim MaxSymbApod As Integer 'Μέγιστο όριο συμβολών
    Dim MaxApol As Integer
    Dim CstMon, CstApol As Integer

    Dim I, J As Short
    Dim Opak As String
    Public MaxDays As Short
    Dim QuanetiaStrog As Integer
    Dim Sdates As Integer, Shours As Integer 'συνολική ημερήσια και ωριαία αποζημίωση
    Dim Asthdays As Short, Asthhours As Short, WdtAsth As Integer, WhrAsth As Integer
    Dim Apodoxes As Integer, YpMisth As Single, OrMisth As Single, OrTekm As Single
    Dim EpMisth As Single, KinDays As Single
    Dim WprosDoro As Integer, Wredeis As Boolean, WsynApod As Integer, Wdeh As Integer
    Dim WsynTekm(1) As Integer
    Dim WapodEis(3) As Integer
    Dim WsynRed(1) As Integer
    Dim Skin As Integer, Sasth1 As Integer, Sasth2 As Integer
    Dim Plafon As Integer
    Dim Apd As ApdRec
    Dim Api As ApiRec
    Dim KinKrat(11, 1) As Single
    Dim SumKrat(11, 1) As Single
    Dim SynErg(11, 1) As Integer

    Dim ChkEaAd As Boolean
    Dim Deikt As Byte
    Dim Hmerom As Integer
    Dim PosTam As Byte
    Dim Ypro, Yapo As Short
    Dim Mapo, Mpro, Dpro, Dapo As Byte 'Mes apotheosis, Meres Apotheosis, Mesecs Prototheseis
    Dim PosExist As Boolean
    Public Trace(25) As String

    ''' <summary>
    ''' Resets entries 0 to 6 of both arrays first, so a record with IdialIncl off yields zero
    ''' durations and no night flags.
    ''' </summary>
    Private Sub FixDialTime(ByRef Kin As Lbprog.Kinrec, ByRef DialTime() As Single, ByRef DialNyxt() As Boolean)
        Dim I As Byte
        For I = 0 To 6
            DialTime(I) = 0
            DialNyxt(I) = False
        Next I
        If Kin.IdialIncl Then
            If Trim(Kin.Idial) <> "" Then
                Dim Ahour, Aminute, Dhour, Dminute As Short
                ' Idial is read by fixed positions: characters 1-2 and 4-5 give the start hour and
                ' minute, and 7-8 and 10-11 give the end hour and minute; Val turns a non-numeric
                ' piece into 0.
                Ahour = Val(Mid(Kin.Idial, 1, 2))
                Aminute = Val(Mid(Kin.Idial, 4, 2))
                Dhour = Val(Mid(Kin.Idial, 7, 2))
                Dminute = Val(Mid(Kin.Idial, 10, 2))
                ' An end hour below the start hour is taken as past midnight. For example, 22:30
                ' to 06:00 gives Dhour 30, so (30-22)+(0-30)/60 = 7.5, stored as 75.
                If Ahour > Dhour Then
                    Dhour = Dhour + 24
                End If
                DialTime(0) = ((Dhour - Ahour) + ((Dminute - Aminute) / 60)) * 10
                ' Only the start hour sets the night flag: 22, 23, or 0 through 6.
                If Ahour >= 22 Or Ahour <= 6 Then DialNyxt(0) = True 'Αν η ιχνηθέτηση γίνεται νυχτερινές ώρες 
                DialTime(1) = DialTime(0) : DialTime(2) = DialTime(0) : DialTime(3) = DialTime(0) : DialTime(4) = DialTime(0) : DialTime(5) = DialTime(0) : DialTime(6) = DialTime(0)
                DialNyxt(1) = DialNyxt(0) : DialNyxt(2) = DialNyxt(0) : DialNyxt(3) = DialNyxt(0) : DialNyxt(4) = DialNyxt(0) : DialNyxt(5) = DialNyxt(0) : DialNyxt(6) = DialNyxt(0)
            Else
                For I = 0 To 6
                    Dim Ahour, Aminute, Dhour, Dminute As Short
                    Ahour = Val(Mid(Kin.IdialOres(I, 0), 1, 2))
                    Aminute = Val(Mid(Kin.IdialOres(I, 0), 4, 2))
                    Dhour = Val(Mid(Kin.IdialOres(I, 1), 1, 2))
                    Dminute = Val(Mid(Kin.IdialOres(I, 1), 4, 2))
                    If Ahour > Dhour Then
                        Dhour = Dhour + 24
                    End If
                    DialTime(I) = ((Dhour - Ahour) + ((Dminute - Aminute) / 60)) * 10
                    If Ahour >= 22 Or Ahour <= 6 Then DialNyxt(I) = True 'Αν η ιχνηθέτηση γίνεται νυχτερινές ώρες 
                Next I
            End If
        End If
    End Sub

End Module
