' Formats one report line, column by column, as fixed-width text for PrtReport. EvalField
' dispatches on a four-digit field code to the employee query row or to the loaded pay record, and
' hands the value to TxtFld, NumFld or DatFld, which pad it to the column width plus a separating
' space. Fields with several entries are printed over several passes. OccCnt picks the entry for
' the current pass, and SetMax, SetMaxNum or SetMaxArr raise the shared MaxCnt to the last
' non-empty entry. Summed pay amounts are scaled by Synt and added into Tsum, Ksum and Ysum, while
' Decs records their decimals. Code names, fund names, branch addresses and hiring dates come from
' small parameterised queries run through RepLookUp on MisCon.
Partial Public Class PrtReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns column Idx of a print line (FldLen(Idx) + 1 characters) for report field Fcode of
    ''' the catalogue Rcods/Rpers/Rlens. Codes 0001-0085 and 0136-0151 read the employee row of
    ''' RstRslt (Ergaz.*, then Company.Cepon, CafmTayf, Camt), in the catalogue's order, which is
    ''' the column order of Ergaz. Codes 0086-0135, 0138, 0139, 0145 and 0146 read the loaded pay
    ''' record Prtkin. Fields that hold several entries print the first on the record's line and
    ''' entry OccCnt on the extra lines; MaxCnt counts those lines.
    ''' </summary>
    Private Function EvalField(ByRef RstRslt As ADODB.Recordset, ByVal Fcode As String, ByRef Prtkin As Lbprog.Kinrec, ByVal Idx As Short) As String
        Dim K As Short
        Dim X As String

        ' Every path below assigns a result, so this empty default survives only the zero-width
        ' exit on the next line.
        EvalField = ""
        ' A column of width zero adds nothing to the line, not even the separating space; every
        ' other return is exactly FldLen(Idx) + 1 characters.
        If FldLen(Idx) = 0 Then Exit Function
        ' Only fields with several entries print on the extra lines.
        If OccCnt > 0 And Not RepField(Fcode) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
        ' Decs is reset on each call and only NumFld with Summed True raises it, so text, date and
        ' unsummed columns give their totals zero decimals; the extra-line exit above returns
        ' before this reset.
        Decs(Idx) = 0
        ' The pay record fields, the same codes that set KinData in Load.
        If (Fcode >= "0086" And Fcode <= "0135") Or Fcode = "0138" Or Fcode = "0139" Or Fcode = "0145" Or Fcode = "0146" Then
            ' With no pay record loaded, pay fields print as blanks and never reach NumFld, so
            ' nothing is added to the totals for them.
            If Not KinData Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
        End If

        Select Case Fcode
            ' Plain employee-row fields go straight to TxtFld, which turns a database null into
            ' blanks and cuts the value to the column width.
            Case "0001" : EvalField = TxtFld(RstRslt.Fields("Ccode").Value, Idx)
            Case "0002" : EvalField = TxtFld(RstRslt.Fields("Cepon").Value, Idx)
            Case "0003" : EvalField = TxtFld(RstRslt.Fields("Ecode").Value, Idx)
            Case "0004" : EvalField = TxtFld(RstRslt.Fields("Eepon").Value, Idx)
            Case "0005" : EvalField = TxtFld(RstRslt.Fields("Eonoma").Value, Idx)
            Case "0006" : EvalField = TxtFld(RstRslt.Fields("EeponPat").Value, Idx)
            Case "0007" : EvalField = TxtFld(RstRslt.Fields("EonomPat").Value, Idx)
            Case "0008" : EvalField = TxtFld(RstRslt.Fields("EeponMht").Value, Idx)
            Case "0009" : EvalField = TxtFld(RstRslt.Fields("EonomMht").Value, Idx)
            Case "0010" : EvalField = TxtFld(RstRslt.Fields("Etaft").Value, Idx)
            ' Street and number are joined before cutting, so a long street name can push the
            ' number past the column width.
            Case "0011" : EvalField = TxtFld(RstRslt.Fields("Eodos").Value & " " & RstRslt.Fields("Earithm").Value, Idx)
            Case "0012" : EvalField = TxtFld(RstRslt.Fields("Epolh").Value, Idx)
            Case "0013" : EvalField = TxtFld(RstRslt.Fields("Etk").Value, Idx)
            Case "0014" : EvalField = TxtFld(RstRslt.Fields("Ethl1").Value, Idx)
            Case "0015" : EvalField = TxtFld(RstRslt.Fields("Ethl2").Value, Idx)
            Case "0016" : EvalField = TxtFld(RstRslt.Fields("EgramGnos").Value, Idx)
            Case "0017" : EvalField = TxtFld(RstRslt.Fields("Eyphk").Value, Idx)
            ' The date column holds ddMMyyyy text, which DatFld reshapes before padding.
            Case "0018" : EvalField = TxtFld(DatFld(RstRslt.Fields("EhmGenDt").Value), Idx)
            Case "0019" : EvalField = TxtFld(RstRslt.Fields("EoikoKat").Value, Idx)
            Case "0020" : EvalField = TxtFld(RstRslt.Fields("Egenos").Value, Idx)
            Case "0021"
                ' Four cost centres of 4 characters, with their names from Codes '05'.
                X = Mid(RstRslt.Fields("EcostCod").Value & "", OccCnt * 4 + 1, 4)
                ' Count 3 means slots 0 to 3. This also runs on the record's own line, so MaxCnt
                ' is raised while that first line is being built.
                SetMax(RstRslt.Fields("EcostCod").Value & "", 4, 3)
                ' A blank slot prints as blanks without a lookup, instead of a lone separator and
                ' name.
                EvalField = TxtFld(IIf(Trim(X) = "", "", X & " " & CodeLekt(5, X)), Idx)
            Case "0022"
                ' The four shares are gathered only to find the last non-zero one.
                SetMaxNum(New Double() {RstRslt.Fields("EcostPos1").Value, RstRslt.Fields("EcostPos2").Value, RstRslt.Fields("EcostPos3").Value, RstRslt.Fields("EcostPos4").Value})
                ' MaxCnt is shared by every field of the line, so a longer field elsewhere can
                ' bring OccCnt past this field's four entries; those lines get blanks here.
                If OccCnt > 3 Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' The share is kept in hundredths of a percent (DoJob divides it by 10000).
                EvalField = NumFld(Choose(OccCnt + 1, RstRslt.Fields("EcostPos1").Value, RstRslt.Fields("EcostPos2").Value, RstRslt.Fields("EcostPos3").Value, RstRslt.Fields("EcostPos4").Value), 2, Idx, False)
            Case "0023" : EvalField = TxtFld(RstRslt.Fields("ElogPlhr").Value, Idx)
            Case "0024" : EvalField = TxtFld(RstRslt.Fields("ElogProk").Value, Idx)
            Case "0025" : EvalField = TxtFld(RstRslt.Fields("ElogDan").Value, Idx)
            ' CodeFld with 2 looks the category up under the Codes key prefix "02"; the other
            ' CodeFld cases work the same way with their own prefix.
            Case "0026" : EvalField = TxtFld(CodeFld(2, RstRslt.Fields("Ekathg").Value & ""), Idx)
            Case "0027" : EvalField = TxtFld(CodeFld(9, RstRslt.Fields("Etrap").Value & ""), Idx)
            Case "0028" : EvalField = TxtFld(RstRslt.Fields("EtrapLog").Value, Idx)
            Case "0029" : EvalField = TxtFld(RstRslt.Fields("Eoikodom").Value, Idx)
            Case "0030" : EvalField = TxtFld(RstRslt.Fields("Etriet").Value, Idx)
            Case "0031" : EvalField = TxtFld(RstRslt.Fields("Ekyliom").Value, Idx)
            ' Branch addresses are keyed by company and branch code. If no row is found, only the
            ' code and a trailing space remain before padding.
            Case "0032" : EvalField = TxtFld(RstRslt.Fields("Eypo").Value & " " & YpoLekt(RstRslt.Fields("Ccode").Value & "", RstRslt.Fields("Eypo").Value & ""), Idx)
            Case "0033" : EvalField = TxtFld(RstRslt.Fields("Eafm").Value, Idx)
            Case "0034" : EvalField = TxtFld(RstRslt.Fields("Edoy").Value, Idx)
            Case "0035" : EvalField = TxtFld(RstRslt.Fields("Etekna").Value, Idx)
            Case "0036" : EvalField = TxtFld(RstRslt.Fields("EsyntFmy").Value, Idx)
            Case "0037" : EvalField = TxtFld(RstRslt.Fields("Echild").Value, Idx)
            Case "0038" : EvalField = TxtFld(RstRslt.Fields("EaaOaed").Value, Idx)
            Case "0039" : EvalField = TxtFld(RstRslt.Fields("EaaAnhl").Value, Idx)
            Case "0040" : EvalField = TxtFld(RstRslt.Fields("EaaAlod").Value, Idx)
            Case "0041" : EvalField = TxtFld(RstRslt.Fields("Eekath").Value, Idx)
            Case "0042" : EvalField = TxtFld(RstRslt.Fields("EyperTekm").Value, Idx)
            Case "0043" : EvalField = TxtFld(RstRslt.Fields("EyperCalc").Value, Idx)
            ' Employee-row amounts use Summed False, so they print with two decimals but never
            ' enter Tsum, Ksum or Ysum.
            Case "0044" : EvalField = NumFld(RstRslt.Fields("Eprokat").Value, 2, Idx, False)
            Case "0045" : EvalField = TxtFld(RstRslt.Fields("Ekad").Value, Idx)
            Case "0046" : EvalField = TxtFld(RstRslt.Fields("EkadEid").Value, Idx)
            Case "0047" : EvalField = TxtFld(RstRslt.Fields("EasfHm").Value, Idx)
            Case "0048" : EvalField = TxtFld(RstRslt.Fields("EypalOrom").Value, Idx)
            Case "0049" : EvalField = TxtFld(CodeFld(8, RstRslt.Fields("Eepag").Value & ""), Idx)
            Case "0050"
                ' Twelve funds of 4 characters, with their names from Tam.
                X = Mid(RstRslt.Fields("EtamCod").Value & "", OccCnt * 4 + 1, 4)
                ' Count 11 gives twelve slots of 4 characters, 48 characters in all.
                SetMax(RstRslt.Fields("EtamCod").Value & "", 4, 11)
                EvalField = TxtFld(IIf(Trim(X) = "", "", X & " " & TamLekt(X)), Idx)
            Case "0051"
                ' Eight registration numbers of 15 characters, one per fund.
                SetMax(RstRslt.Fields("EariMhtr").Value & "", 15, 7)
                ' Each entry is 15 characters wide, so OccCnt = 1 takes characters 16 to 30.
                EvalField = TxtFld(Mid(RstRslt.Fields("EariMhtr").Value & "", OccCnt * 15 + 1, 15), Idx)
            Case "0052" : EvalField = TxtFld(RstRslt.Fields("Eamk").Value, Idx)
            Case "0053" : EvalField = TxtFld(RstRslt.Fields("EeidAsf").Value, Idx)
            Case "0054" : EvalField = TxtFld(RstRslt.Fields("Eperiod").Value, Idx)
            Case "0055" : EvalField = TxtFld(RstRslt.Fields("Eorario").Value, Idx)
            Case "0056" : EvalField = TxtFld(RstRslt.Fields("EorioAsf").Value, Idx)
            Case "0057" : EvalField = TxtFld(RstRslt.Fields("EeisfTekm").Value, Idx)
            Case "0058" : EvalField = TxtFld(RstRslt.Fields("EamoibTekm").Value, Idx)
            Case "0059" : EvalField = TxtFld(RstRslt.Fields("EasfKlash").Value, Idx)
            Case "0060" : EvalField = TxtFld(RstRslt.Fields("Eepox").Value, Idx)
            Case "0061" : EvalField = TxtFld(RstRslt.Fields("Eeee").Value, Idx)
            Case "0062" : EvalField = TxtFld(RstRslt.Fields("Emee").Value, Idx)
            Case "0063" : EvalField = TxtFld(RstRslt.Fields("Eprosayx").Value, Idx)
            Case "0064" : EvalField = TxtFld(RstRslt.Fields("EactSymb").Value, Idx)
            Case "0065" : EvalField = TxtFld(RstRslt.Fields("Escode").Value & " " & RstRslt.Fields("Espin").Value, Idx)
            Case "0066" : EvalField = TxtFld(RstRslt.Fields("Esepid").Value, Idx)
            Case "0067" : EvalField = TxtFld(RstRslt.Fields("Emk").Value, Idx)
            Case "0068" : EvalField = TxtFld(DatFld(RstRslt.Fields("EsymbStart").Value), Idx)
            Case "0069"
                ' Five allowances of 4 characters.
                SetMax(RstRslt.Fields("EepidCod").Value & "", 4, 4)
                EvalField = TxtFld(Mid(RstRslt.Fields("EepidCod").Value & "", OccCnt * 4 + 1, 4), Idx)
            Case "0070"
                SetMaxNum(New Double() {RstRslt.Fields("EepidPoso1").Value, RstRslt.Fields("EepidPoso2").Value, RstRslt.Fields("EepidPoso3").Value, RstRslt.Fields("EepidPoso4").Value, RstRslt.Fields("EepidPoso5").Value})
                ' A record has five allowance amounts, so OccCnt 5 and above print blanks.
                If OccCnt > 4 Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' The column name is built from the entry number; for example, OccCnt = 2 reads
                ' EepidPoso3.
                EvalField = NumFld(RstRslt.Fields("EepidPoso" & (OccCnt + 1)).Value, 2, Idx, False)
            Case "0071" : EvalField = TxtFld(RstRslt.Fields("Eplhres").Value, Idx)
            Case "0072" : EvalField = TxtFld(RstRslt.Fields("Efull").Value, Idx)
            Case "0073" : EvalField = TxtFld(RstRslt.Fields("Eweek").Value, Idx)
            Case "0074" : EvalField = TxtFld(RstRslt.Fields("Ehours").Value, Idx)
            Case "0075" : EvalField = TxtFld(RstRslt.Fields("EgenProyp").Value, Idx)
            Case "0076" : EvalField = TxtFld(RstRslt.Fields("EkladProyp").Value, Idx)
            Case "0077" : EvalField = TxtFld(RstRslt.Fields("EapolProyp").Value, Idx)
            Case "0078" : EvalField = TxtFld(RstRslt.Fields("EsumDays").Value, Idx)
            Case "0079" : EvalField = TxtFld(CodeFld(4, RstRslt.Fields("Eepid").Value & ""), Idx)
            Case "0080" : EvalField = TxtFld(RstRslt.Fields("EepidAxia").Value, Idx)
            Case "0081" : EvalField = TxtFld(CodeFld(1, RstRslt.Fields("Eeidik").Value & ""), Idx)
            Case "0082" : EvalField = TxtFld(RstRslt.Fields("Phmeres").Value, Idx)
            Case "0083" : EvalField = TxtFld(RstRslt.Fields("Pdays").Value, Idx)
            Case "0084" : EvalField = TxtFld(RstRslt.Fields("Phour").Value, Idx)
            Case "0085"
                ' Twelve overtime slots, as Khours of the pay record.
                Dim Ph(11) As Double
                For K = 0 To 11
                    ' Format(K + 1, "00") yields the column names Phours01 to Phours12.
                    Ph(K) = RstRslt.Fields("Phours" & Format(K + 1, "00")).Value
                Next
                SetMaxNum(Ph)
                ' Ph holds entries 0 to 11, so this guard keeps the index inside the array.
                If OccCnt > 11 Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Ph(OccCnt), 2, Idx, False)
            Case "0136", "0137"
                ' Code 0136 passes True and prints the hiring date, 0137 the leaving date; both
                ' are read from the row with the latest hiring date.
                EvalField = TxtFld(DatFld(ErgDate(RstRslt.Fields("Ccode").Value & "", RstRslt.Fields("Ecode").Value & "", Fcode = "0136")), Idx)
            Case "0140" : EvalField = TxtFld(RstRslt.Fields("CafmTayf").Value, Idx)
            Case "0141" : EvalField = TxtFld(RstRslt.Fields("Camt").Value, Idx)
            Case "0142" : EvalField = TxtFld(RstRslt.Fields("EeisfAll").Value, Idx)
            Case "0147" : EvalField = TxtFld(DatFld(RstRslt.Fields("EdtAlod").Value), Idx)
            Case "0151" : EvalField = TxtFld(RstRslt.Fields("Eorism").Value, Idx)

            ' Pay record (Kins) fields.
            Case "0086" : EvalField = TxtFld(Prtkin.Ketos, Idx)
            Case "0087" : EvalField = TxtFld(Prtkin.Kmonth, Idx)
            ' Period numbers up to 8 print the Text of Pperiod(Kapod); larger numbers print as the
            ' bare number.
            Case "0088" : EvalField = TxtFld(IIf(Prtkin.Kapod <= 8, Pperiod(Prtkin.Kapod).Text, CStr(Prtkin.Kapod)), Idx)
            ' Pay amounts use Summed True: they are scaled by Synt and added into all three
            ' totals, and Decs is set to 3, so the totals of this column also show three decimals.
            Case "0089" : EvalField = NumFld(Prtkin.Khmeres, 3, Idx, True)
            Case "0090" : EvalField = NumFld(Prtkin.Khour, 3, Idx, True)
            Case "0091" : EvalField = NumFld(Prtkin.Kdays, 0, Idx, True)
            Case "0092" : EvalField = NumFld(Prtkin.Kkyriak, 0, Idx, True)
            Case "0093"
                SetMaxArr(Prtkin.Khours)
                ' The guard uses UBound rather than a fixed count, so it follows whatever size the
                ' pay record gives Khours.
                If OccCnt > UBound(Prtkin.Khours) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.Khours(OccCnt), 2, Idx, True)
            Case "0094"
                SetMaxArr(Prtkin.KhoursSyn)
                If OccCnt > UBound(Prtkin.KhoursSyn) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.KhoursSyn(OccCnt), 2, Idx, False)
            Case "0095"
                SetMaxArr(Prtkin.KepidCod)
                If OccCnt > UBound(Prtkin.KepidCod) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' Codes and their names sit side by side in KepidCod and KepidLekt under the same
                ' index.
                EvalField = TxtFld(IIf(Trim(Prtkin.KepidCod(OccCnt)) = "", "", Prtkin.KepidCod(OccCnt) & " " & Prtkin.KepidLekt(OccCnt)), Idx)
            Case "0096"
                SetMaxArr(Prtkin.KepidAxia)
                If OccCnt > UBound(Prtkin.KepidAxia) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.KepidAxia(OccCnt), 2, Idx, True)
            Case "0097"
                SetMaxArr(Prtkin.KtamCod)
                If OccCnt > UBound(Prtkin.KtamCod) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = TxtFld(IIf(Trim(Prtkin.KtamCod(OccCnt)) = "", "", Prtkin.KtamCod(OccCnt) & " " & Prtkin.KtamLekt(OccCnt)), Idx)
            Case "0098"
                ' The fund codes, not the amounts, set the line count for both contribution
                ' columns 0098 and 0099.
                SetMaxArr(Prtkin.KtamCod)
                If OccCnt > UBound(Prtkin.KtamCod) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' The employee contribution for fund OccCnt is the sum of both columns of KergazAx
                ' for that entry.
                EvalField = NumFld(Prtkin.KergazAx(OccCnt, 0) + Prtkin.KergazAx(OccCnt, 1), 2, Idx, True)
            Case "0099"
                SetMaxArr(Prtkin.KtamCod)
                If OccCnt > UBound(Prtkin.KtamCod) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.KergodAx(OccCnt, 0) + Prtkin.KergodAx(OccCnt, 1), 2, Idx, True)
            Case "0100" : EvalField = TxtFld(Prtkin.Kypo & " " & Prtkin.KypoLekt, Idx)
            Case "0101" : EvalField = TxtFld(IIf(Trim(Prtkin.Kepid) = "", "", Prtkin.Kepid & " " & Prtkin.KepiLekt), Idx)
            Case "0102" : EvalField = NumFld(Prtkin.KepidAx, 2, Idx, True)
            Case "0103" : EvalField = TxtFld(IIf(Trim(Prtkin.Kscode) = "", "", Prtkin.Kscode & " " & Prtkin.KsymbLekt), Idx)
            Case "0104"
                SetMaxArr(Prtkin.KsymbEpiLekt)
                If OccCnt > UBound(Prtkin.KsymbEpiLekt) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' The list is empty when the lookup finds no row.
                EvalField = TxtFld(Prtkin.KsymbEpiLekt(OccCnt), Idx)
            Case "0105"
                SetMaxArr(Prtkin.Ksepidomata)
                If OccCnt > UBound(Prtkin.Ksepidomata) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.Ksepidomata(OccCnt), 2, Idx, True)
            Case "0106"
                SetMaxArr(Prtkin.KdtAsth)
                If OccCnt > UBound(Prtkin.KdtAsth) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' Each entry printed on an extra line is summed on its own, so a repeated field
                ' adds every entry it shows into the totals.
                EvalField = NumFld(Prtkin.KdtAsth(OccCnt), 1, Idx, True)
            Case "0107"
                SetMaxArr(Prtkin.KhrAsth)
                If OccCnt > UBound(Prtkin.KhrAsth) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.KhrAsth(OccCnt), 1, Idx, True)
            Case "0108"
                SetMaxArr(Prtkin.KprAsth)
                If OccCnt > UBound(Prtkin.KprAsth) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = NumFld(Prtkin.KprAsth(OccCnt), 1, Idx, True)
            Case "0109"
                SetMaxArr(Prtkin.KasthDt)
                If OccCnt > UBound(Prtkin.KasthDt) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                ' Entries are date text, so each is reshaped by DatFld and not summed.
                EvalField = TxtFld(DatFld(Prtkin.KasthDt(OccCnt)), Idx)
            Case "0110"
                SetMaxArr(Prtkin.KflAsth)
                If OccCnt > UBound(Prtkin.KflAsth) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = TxtFld(Prtkin.KflAsth(OccCnt), Idx)
            Case "0111" : EvalField = NumFld(Prtkin.KeggHm, 1, Idx, True)
            Case "0112" : EvalField = NumFld(Prtkin.KeggHours, 1, Idx, True)
            Case "0113"
                SetMaxArr(Prtkin.Kefap)
                If OccCnt > UBound(Prtkin.Kefap) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = TxtFld(DatFld(Prtkin.Kefap(OccCnt)), Idx)
            Case "0114" : EvalField = TxtFld(Prtkin.Kparat, Idx)
            Case "0115" : EvalField = NumFld(Prtkin.Kmisthos, 2, Idx, True)
            Case "0116" : EvalField = NumFld(Prtkin.Syper, 2, Idx, True)
            Case "0117" : EvalField = NumFld(Prtkin.Kaxia3, 2, Idx, True)
            ' The four Kprokat parts print as one amount.
            Case "0118" : EvalField = NumFld(Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3), 2, Idx, True)
            Case "0119" : EvalField = NumFld(Prtkin.Kanadrom, 2, Idx, True)
            Case "0120" : EvalField = NumFld(Prtkin.Kprim, 2, Idx, True)
            Case "0121" : EvalField = NumFld(Prtkin.Kisol, 2, Idx, True)
            Case "0122" : EvalField = NumFld(Prtkin.Kdaneio, 2, Idx, True)
            Case "0123" : EvalField = NumFld(Prtkin.KprosDoro, 2, Idx, True)
            Case "0124" : EvalField = NumFld(Prtkin.KergazXart, 2, Idx, True)
            Case "0125" : EvalField = NumFld(Prtkin.KergodXart, 2, Idx, True)
            Case "0126" : EvalField = NumFld(Prtkin.KergazOga, 2, Idx, True)
            Case "0127" : EvalField = NumFld(Prtkin.KergodOga, 2, Idx, True)
            ' The two parts of Kfmy are combined into one amount; Kmee below works the same way.
            Case "0128" : EvalField = NumFld(Prtkin.Kfmy(0) + Prtkin.Kfmy(1), 2, Idx, True)
            Case "0129" : EvalField = NumFld(Prtkin.Keee, 2, Idx, True)
            Case "0130" : EvalField = NumFld(Prtkin.Kmee(0) + Prtkin.Kmee(1), 2, Idx, True)
            Case "0131"
                SetMaxArr(Prtkin.Kadeia)
                If OccCnt > UBound(Prtkin.Kadeia) Then EvalField = Space(FldLen(Idx) + 1) : Exit Function
                EvalField = TxtFld(DatFld(Prtkin.Kadeia(OccCnt)), Idx)
            Case "0132" : EvalField = NumFld(Prtkin.KdieHours, 2, Idx, True)
            Case "0133" : EvalField = NumFld(Prtkin.Sapod, 2, Idx, True)
            Case "0134" : EvalField = NumFld(Prtkin.Skrat, 2, Idx, True)
            Case "0135" : EvalField = NumFld(Prtkin.Splhr, 2, Idx, True)
            Case "0138"
                ' Cost to the employer: earnings plus the employer's contributions.
                Dim Kost As Double = Prtkin.Sapod + Prtkin.KergodXart + Prtkin.KergodOga
                ' Adds both columns of the employer's part for entries 0 to 11 of KergodAx on top
                ' of earnings and the two non-fund employer charges.
                For K = 0 To 11
                    Kost = Kost + Prtkin.KergodAx(K, 0) + Prtkin.KergodAx(K, 1)
                Next
                EvalField = NumFld(Kost, 2, Idx, True)
            Case "0145" : EvalField = NumFld(Prtkin.Sepid, 2, Idx, True)
            Case "0146" : EvalField = NumFld(Prtkin.KeisfAll, 2, Idx, True)

            Case Else
                ' 0139, 0143, 0144, 0148, 0149, 0150: no source for these in the query or the pay
                ' record.
                EvalField = Space(FldLen(Idx) + 1)
        End Select
    End Function

    ''' <summary>
    ''' True for the fields that hold several entries and print one per extra line.
    ''' </summary>
    Private Function RepField(ByVal Fcode As String) As Boolean
        ' This list must match the EvalField codes that use OccCnt. A code missing here prints
        ' blanks on the extra lines, so its later entries never show.
        Select Case Fcode
            Case "0021", "0022", "0050", "0051", "0069", "0070", "0085", "0093", "0094", "0095", "0096", "0097", "0098", "0099", "0104", "0105", "0106", "0107", "0108", "0109", "0110", "0113", "0131"
                RepField = True
            Case Else
                RepField = False
        End Select
    End Function

    ''' <summary>
    ''' Left-aligned text, cut or padded to the column width, then the separating space.
    ''' </summary>
    Private Function TxtFld(ByVal Value As Object, ByVal Idx As Short) As String
        Dim X As String
        ' A null becomes empty text. For example, width 5 and "AB" give "AB", three spaces and the
        ' separator, 6 characters in all.
        X = IIf(IsDBNull(Value), "", CStr(Value))
        ' Longer text is cut to the width, so the line never widens.
        X = Microsoft.VisualBasic.Left(X, FldLen(Idx))
        TxtFld = X & Space(FldLen(Idx) - Len(X)) & " "
    End Function

    ''' <summary>
    ''' A number kept in units of 10^-Dec, right-aligned with Dec decimals as in PrtKinSum.
    ''' Pay-record amounts (Summed) take the cost-centre share Synt and go into the sums. Zero
    ''' prints as blanks.
    ''' </summary>
    Private Function NumFld(ByVal Value As Object, ByVal Dec As Byte, ByVal Idx As Short, ByVal Summed As Boolean) As String
        Dim Num As Integer
        ' Num is an Integer. Amounts are whole counts of 10^-Dec units, and a null counts as zero.
        Num = IIf(IsDBNull(Value), 0, Value)
        If Summed Then
            ' The share Synt is applied before summing, and the product is stored back into the
            ' Integer Num, so any fraction is rounded off.
            Num = Num * Synt
            ' Decs tells the total lines how many decimals this column has, and the same scaled
            ' value goes into each of the three running totals.
            Decs(Idx) = Dec
            Tsum(Idx) = Tsum(Idx) + Num
            Ksum(Idx) = Ksum(Idx) + Num
            Ysum(Idx) = Ysum(Idx) + Num
        End If
        ' Zero is tested after scaling, so an amount whose share rounds to zero prints blank and
        ' adds nothing.
        If Num = 0 Then NumFld = Space(FldLen(Idx) + 1) : Exit Function
        ' For example, Num = 123456 with Dec = 2 gives 1234.56, shown as 1,234.56 with the current
        ' culture's separators. Dec = 0 leaves out the decimal point. Wstr is class-level and is
        ' overwritten here.
        Wstr = Format(Num / 10 ^ Dec, "###,##0" & IIf(Dec <> 0, ".", "") & New String("0", Dec))
        ' A number wider than the column prints as stars of the full width, so a cut-off partial
        ' figure never appears.
        If Len(Wstr) > FldLen(Idx) Then Wstr = New String("*", FldLen(Idx))
        ' Numbers are right-aligned: the padding goes before the figure and the separator after
        ' it.
        NumFld = Space(FldLen(Idx) - Len(Wstr)) & Wstr & " "
    End Function

    ''' <summary>
    ''' A ddMMyyyy date as dd/MM/yyyy; a blank date stays blank.
    ''' </summary>
    Private Function DatFld(ByVal Value As Object) As String
        Dim X As String
        X = IIf(IsDBNull(Value), "", CStr(Value))
        ' Characters 1 to 2, 3 to 4 and 5 to 8 become day, month and year; a shorter value gives
        ' shorter parts.
        If Trim(X) = "" Then DatFld = "" Else DatFld = Mid(X, 1, 2) & "/" & Mid(X, 3, 2) & "/" & Mid(X, 5, 4)
    End Function

    ''' <summary>
    ''' MaxCnt grows to the last non-blank entry of a packed field of Count + 1 entries of Wid
    ''' characters.
    ''' </summary>
    Private Sub SetMax(ByVal Value As String, ByVal Wid As Short, ByVal Count As Short)
        Dim K As Short
        ' The scan runs from the last slot down and stops at the first non-blank one. Slot 0 is
        ' never tested, because it prints on the record's line anyway.
        For K = Count To 1 Step -1
            If Trim(Mid(Value, K * Wid + 1, Wid)) <> "" Then Exit For
        Next
        ' If no slot is found, the loop leaves K at 0. MaxCnt only grows here, so it ends as the
        ' largest count over the fields. For example, Wid 4, Count 3 and 8 characters of codes
        ' stop at K = 1, one extra line.
        If K > MaxCnt Then MaxCnt = K
    End Sub

    Private Sub SetMaxNum(ByVal Values() As Double)
        Dim K As Short
        ' This is the same scan for numeric entries, where zero counts as empty.
        For K = UBound(Values) To 1 Step -1
            If Values(K) <> 0 Then Exit For
        Next
        If K > MaxCnt Then MaxCnt = K
    End Sub

    Private Sub SetMaxArr(ByVal Values As Array)
        Dim K As Short
        For K = Values.GetUpperBound(0) To 1 Step -1
            ' String entries count as empty when blank after trimming; any other entry is compared
            ' with zero.
            If TypeOf Values.GetValue(K) Is String Then
                If Trim(Values.GetValue(K)) <> "" Then Exit For
            ElseIf Values.GetValue(K) <> 0 Then
                Exit For
            End If
        Next
        ' As in SetMax, K ends at 0 when only entry 0 or nothing is filled.
        If K > MaxCnt Then MaxCnt = K
    End Sub

    ''' <summary>
    ''' The code followed by its name from Codes (prefix "0" &amp; Pre), as Codes(Pre) slices Cline.
    ''' </summary>
    Private Function CodeFld(ByVal Pre As Short, ByVal Code As String) As String
        ' A blank code prints nothing at all rather than a separator and an empty name.
        If Trim(Code) = "" Then CodeFld = "" Else CodeFld = Code & " " & CodeLekt(Pre, Code)
    End Function

    Private Function CodeLekt(ByVal Pre As Short, ByVal Code As String) As String
        Dim Rs As ADODB.Recordset
        CodeLekt = ""
        ' The key is "0" & Pre & Code, so Pre 5 and code X give the key 05X. This relies on a
        ' one-digit Pre, which every caller here passes.
        Rs = RepLookUp("Select Cline From Codes Where Ccode=?", "0" & Pre & Code)
        ' The name is the slice of Cline given by the first field layout of Codes(Pre). If no row
        ' is found, the name stays empty.
        If Rs.RecordCount > 0 Then CodeLekt = Trim(Mid(Rs.Fields(0).Value, Codes(Pre).FldStart(0), Codes(Pre).FldLen(0)))
        Rs.Close()
    End Function

    Private Function TamLekt(ByVal Code As String) As String
        Dim Rs As ADODB.Recordset
        TamLekt = ""
        ' Fund names are looked up by the four-character fund code alone, with no company in the
        ' key.
        Rs = RepLookUp("Select Tper From Tam Where Tcode=?", Code)
        If Rs.RecordCount > 0 Then TamLekt = Trim(Rs.Fields(0).Value)
        Rs.Close()
    End Function

    Private Function YpoLekt(ByVal Comp As String, ByVal Code As String) As String
        Dim Rs As ADODB.Recordset
        YpoLekt = ""
        ' Parameters bind in order, the company first and the branch code second.
        Rs = RepLookUp("Select Yaddr From Ypo Where Ccode=? And Ycode=?", Comp, Code)
        If Rs.RecordCount > 0 Then YpoLekt = Trim(Rs.Fields(0).Value)
        Rs.Close()
    End Function

    ''' <summary>
    ''' The employee's latest hiring (Dpros) or leaving (Dapol) date from ErgDates.
    ''' </summary>
    Private Function ErgDate(ByVal Comp As String, ByVal Erg As String, ByVal Pros As Boolean) As String
        Dim Rs As ADODB.Recordset
        ErgDate = ""
        ' The ORDER BY rearranges the ddMMyyyy text as year, month and day, so rows sort by real
        ' hiring date and the last row is the latest hiring.
        Rs = RepLookUp("Select Dpros,Dapol From ErgDates Where Ccode=? And Ecode=? Order By Right(Dpros,4),Mid(Dpros,3,2),Left(Dpros,2)", Comp, Erg)
        If Rs.RecordCount > 0 Then
            ' The leaving date is read from that same latest row, so it is empty when that row's
            ' Dapol is empty or null.
            Rs.MoveLast()
            ErgDate = Rs.Fields(IIf(Pros, 0, 1)).Value & ""
        End If
        Rs.Close()
    End Function

    ''' <summary>
    ''' Values bind in order to the ? placeholders as text parameters of up to 255 characters, so
    ''' codes that contain quotes need no doubling, unlike the SQL literal in EpilBut_Click.
    ''' </summary>
    Private Function RepLookUp(ByVal Sql As String, ByVal ParamArray Values() As Object) As ADODB.Recordset
        Dim Cmd As New ADODB.Command
        Dim V As Object
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each V In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, V))
        Next
        ' The caller owns the returned recordset and must close it, as each lookup in this class
        ' does.
        RepLookUp = Cmd.Execute()
    End Function
End Class
