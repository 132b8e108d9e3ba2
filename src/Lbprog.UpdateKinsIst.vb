' Builds one SQL UPDATE statement for the KinsIst table from a Kinrec and runs it on the shared
' MisCon connection, which must already be open. Arrays in the record are either packed into
' fixed-width text columns (IepidCod, Iores) or spread over numbered columns (KposAxia, Exodo,
' DaysYear). Text values are quoted with single quotes doubled, numbers are appended unquoted, and
' the row is picked by Ccode, Ecode, Ietos, Imonth and Iapod.
Option Strict Off
Option Explicit On

Partial Module Lbprog
    ''' <summary>
    ''' Kin is only read here; none of its fields are changed.
    ''' </summary>
    Public Sub UpdateKinsIst(ByRef Kin As Kinrec)
        Dim s As String
        Dim Y1 As String = ""
        Dim Y2 As String = ""
        Dim I As Byte
        Dim I1 As Byte
        Y1 = ""
        Y2 = ""
        ' Each of the five codes is trimmed and right-padded to 4 characters, so Y1 is 20
        ' characters, e.g. "AB" becomes "AB  "; a trimmed code longer than 4 gives New String a
        ' negative count and throws.
        For I1 = 0 To 4
            Y1 = Y1 & Trim(Kin.IepidCod(I1)) & New String(" "c, 4 - Len(Trim(Kin.IepidCod(I1))))
        Next
        ' This pass writes columns 0 and 1 of all 7 rows, each padded to 5 characters (70
        ' characters); values are not trimmed, and one longer than 5 throws the same way.
        For I = 0 To 6
            Y2 = Y2 & Kin.Iores(I, 0) & New String(" "c, 5 - Len(Kin.Iores(I, 0))) & Kin.Iores(I, 1) & New String(" "c, 5 - Len(Kin.Iores(I, 1)))
        Next
        ' The second pass appends columns 2 and 3, so Y2 is 140 characters, ordered as all (0,1)
        ' pairs first and then all (2,3) pairs, not row by row.
        For I = 0 To 6
            Y2 = Y2 & Kin.Iores(I, 2) & New String(" "c, 5 - Len(Kin.Iores(I, 2))) & Kin.Iores(I, 3) & New String(" "c, 5 - Len(Kin.Iores(I, 3)))
        Next
        ' Non-string fields are concatenated through implicit conversion, so each converted value
        ' must already read as a valid SQL literal.
        s = "Update KinsIst Set IasfKlash=" & Kin.IasfKlash & ",Itekna=" & Kin.Itekna & ",IsyntFmy=" & Kin.IsyntFmy & ",Ichild=" & Kin.Ichild
        s = s & ",Iekath=" & Kin.Iekath & ",IyperTekm=" & Kin.IyperTekm & ",IyperCalc=" & Kin.IyperCalc & ",IasfHm=" & Kin.IasfHm & ",IypalOrom=" & Kin.IypalOrom
        s = s & ",IorioAsf=" & Kin.IorioAsf & ",IeisfTekm=" & Kin.IeisfTekm & ",IamoibTekm=" & Kin.IamoibTekm & ",Iepox=" & Kin.Iepox & ",Ieee=" & Kin.Ieee
        ' An empty IsymbStart is stored as a single space rather than an empty string; IeidAsf and
        ' Iepag below follow the same rule.
        s = s & ",Imee=" & Kin.Imee & ",Iprosayx=" & Kin.Iprosayx & ",IactSymb=" & Kin.IactSymb & ",IsymbStart='" & IIf(Kin.IsymbStart <> "", Replace(Kin.IsymbStart, "'", "''"), " ") & "',Iplhres=" & Kin.Iplhres & ",Ifull=" & Kin.Ifull & ",Iweek=" & Kin.Iweek & ",Ihours=" & Kin.Ihours
        ' Imk(0) and Imk(1) go to the Imk and Imka columns.
        s = s & ",IgenProyp=" & Kin.IgenProyp & ",IkladProyp=" & Kin.IkladProyp & ",IapolProyp=" & Kin.IapolProyp & ",IsumDays=" & Kin.IsumDays & ",IcalcType=" & Kin.IcalcType & ",Imk=" & Kin.Imk(0) & ",Imka=" & Kin.Imk(1) & ",IepidCod='" & Replace(Y1, "'", "''") & "',IepidAxia1=" & Kin.IepidAxia(0) & ",IepidAxia2=" & Kin.IepidAxia(1) & ",IepidAxia3=" & Kin.IepidAxia(2)
        s = s & ",IepidAxia4=" & Kin.IepidAxia(3) & ",IepidAxia5=" & Kin.IepidAxia(4) & ",IapolTyp=" & Kin.IapolTyp & ",Itsmede=" & Kin.Itsmede
        s = s & ",Iorario='" & Replace(Kin.Iorario, "'", "''") & "',Iores='" & Replace(Y2, "'", "''") & "',Ikad='" & Replace(Kin.Ikad, "'", "''") & "',IkadEid='" & Replace(Kin.IkadEid, "'", "''") & "',IeidAsf='" & IIf(Kin.IeidAsf <> "", Replace(Kin.IeidAsf, "'", "''"), " ") & "',IergMonth=" & Kin.IergMonth & ",Iepag='" & IIf(Kin.Iepag <> "", Replace(Kin.Iepag, "'", "''"), " ") & "',Iklash=" & Kin.Iklash
        s = s & ",KposUsed1=" & Kin.KposUsed(0) & ",KposUsed2=" & Kin.KposUsed(1)
        ' The first index 0 to 11 becomes suffix 1 to 12 and the second index picks group 1 or 2,
        ' e.g. KposAxia(9,1) lands in KposAxia210.
        s = s & ",KposAxia11=" & Kin.KposAxia(0, 0) & ",KposAxia12=" & Kin.KposAxia(1, 0) & ",KposAxia13=" & Kin.KposAxia(2, 0) & ",KposAxia14=" & Kin.KposAxia(3, 0) & ",KposAxia15=" & Kin.KposAxia(4, 0) & ",KposAxia16=" & Kin.KposAxia(5, 0) & ",KposAxia17=" & Kin.KposAxia(6, 0) & ",KposAxia18=" & Kin.KposAxia(7, 0) & ",KposAxia19=" & Kin.KposAxia(8, 0) & ",KposAxia110=" & Kin.KposAxia(9, 0) & ",KposAxia111=" & Kin.KposAxia(10, 0) & ",KposAxia112=" & Kin.KposAxia(11, 0)
        s = s & ",KposAxia21=" & Kin.KposAxia(0, 1) & ",KposAxia22=" & Kin.KposAxia(1, 1) & ",KposAxia23=" & Kin.KposAxia(2, 1) & ",KposAxia24=" & Kin.KposAxia(3, 1) & ",KposAxia25=" & Kin.KposAxia(4, 1) & ",KposAxia26=" & Kin.KposAxia(5, 1) & ",KposAxia27=" & Kin.KposAxia(6, 1) & ",KposAxia28=" & Kin.KposAxia(7, 1) & ",KposAxia29=" & Kin.KposAxia(8, 1) & ",KposAxia210=" & Kin.KposAxia(9, 1) & ",KposAxia211=" & Kin.KposAxia(10, 1) & ",KposAxia212=" & Kin.KposAxia(11, 1)
        s = s & ",KepidDays=" & Kin.KepidDays & ",Ifor=" & Kin.Ifor & ",KhasEpid=" & Kin.KhasEpid & ",KuseSymb=" & Kin.KuseSymb & ",IeisfAll=" & Kin.IeisfAll
        s = s & ",IorMhn=" & Kin.IorMhn & ",IorEtos=" & Kin.IorEtos & ",Idaskal=" & Kin.Idaskal & ",I45=" & Kin.I45 & ",KhmerCh=" & Kin.KhmerCh & ",IwrkArg=" & Kin.IwrkArg & ",Ixart=" & Kin.Ixart
        s = s & ",Exodo1=" & Kin.Kexodo(0) & ",Exodo2=" & Kin.Kexodo(1) & ",Exodo3=" & Kin.Kexodo(2) & ",Exodo4=" & Kin.Kexodo(3) & ",Exodo5=" & Kin.Kexodo(4)
        ' DaysYear index 0 to 11 maps to columns DaysYear01 to DaysYear12.
        s = s & ",DaysYear01=" & Kin.DaysYear(0)

        s = s & ",DaysYear02=" & Kin.DaysYear(1)

        s = s & ",DaysYear03=" & Kin.DaysYear(2)

        s = s & ",DaysYear04=" & Kin.DaysYear(3)

        s = s & ",DaysYear05=" & Kin.DaysYear(4)

        s = s & ",DaysYear06=" & Kin.DaysYear(5)

        s = s & ",DaysYear07=" & Kin.DaysYear(6)

        s = s & ",DaysYear08=" & Kin.DaysYear(7)

        s = s & ",DaysYear09=" & Kin.DaysYear(8)

        s = s & ",DaysYear10=" & Kin.DaysYear(9)

        s = s & ",DaysYear11=" & Kin.DaysYear(10)

        s = s & ",DaysYear12=" & Kin.DaysYear(11)

        s = s & ",IadEidSk=" & Kin.IadEidSk

        ' The key columns Ietos, Imonth and Iapod take the Ketos, Kmonth and Kapod fields
        ' unquoted; if no row matches, nothing is updated and no error is raised.
        s = s & " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ietos=" & Kin.Ketos & " And Imonth=" & Kin.Kmonth & " And Iapod=" & Kin.Kapod
        ' adCmdText runs the string as a plain SQL statement.
        MisCon.Execute(s, , ADODB.CommandTypeEnum.adCmdText)
    End Sub

End Module
