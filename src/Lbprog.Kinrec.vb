' Declares the record types of the Lbprog module. Kinrec is a large value type: its scalar fields
' hold codes, flags, counters and totals, and its array fields hold tables indexed in parallel.
' The array fields stay Nothing until Initialize runs, so a new Kinrec must have Initialize called
' before any element is read or written. Arrays that share an upper bound, such as 11 for the
' twelve-slot tables or 59 for the A- and Y-prefixed lists, are read with one shared index. KylRec
' holds four String fields and WinPosTp holds two Integer fields; neither needs setup. Option
' Strict Off lets values move between the Byte, Short and Integer fields with implicit narrowing.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Module Lbprog
	
	''' <summary>
	''' Because Kinrec is a structure, assigning it copies the scalar fields, but each array field
	''' copies only its reference. Two copies therefore share the same arrays until Initialize is
	''' called on one of them, which gives that copy new arrays.
	''' </summary>
	Public Structure Kinrec
		Dim Ccode As String
		Dim Ecode As String
		Dim Ketos As Short
		Dim Kmonth As Byte '1
		Dim Kapod As Byte
		Dim Khmeres As Integer
		Dim Khour As Integer
		Dim Kdays As Short '2
		Dim Kkyriak As Byte
		''' <summary>
		''' After Initialize this has 12 entries (0 to 11). That is the same bound as the
		''' Ktam-prefixed arrays, Kaxia, Apods, ErgazAx, ErgodAx and DaysYear, so one index of 0 to
		''' 11 reads matching entries across them.
		''' </summary>
		Dim Khours() As Integer
		Dim KhoursSyn() As Short '2
		Dim Ktakt() As Byte
		''' <summary>
		''' This and the other Kep-prefixed arrays through KepThl get upper bound 4, five entries
		''' each. KepidAxia, IepidCod, IepidLekt, IepidAxia and Kexodo have the same size and take
		''' the same index.
		''' </summary>
		Dim KepidCod() As String
		Dim KepidLekt() As String
		Dim KepAsf() As Byte
		
		Dim KepFmy() As Byte
		Dim KepTakt() As Byte
		Dim KepEfap() As Byte
		Dim KepYper() As Byte
		Dim KepType() As Byte
		Dim KepVar() As String
		Dim KepEpi() As String
		Dim KepPoso() As Integer '4
		Dim KepPos() As Short
		Dim KepEidos() As Byte
		Dim KepAll() As Byte
		Dim KepMax() As Byte
		Dim KepBebApod() As Byte
		Dim KepThl() As Byte
		Dim KtamCod() As String
		Dim KtamLekt() As String
		Dim KtamEpag() As Byte
		Dim KtamEpik() As Byte
		Dim Ktameio() As String
		Dim KallKin() As Byte
		Dim Ktekm() As Byte
		Dim Kcalc() As Byte
		Dim Kplafon() As Byte
		Dim Kasf() As Byte
		Dim Kpaket() As String
		''' <summary>
		''' Each of Keisf, Kconst, Kplaf and Kposost is 12 rows by 4 columns (0 to 11, 0 to 3). The
		''' row index lines up with the twelve-slot arrays such as Kasf and Kpaket.
		''' </summary>
		Dim Keisf(,) As Integer '4
		Dim Kconst(,) As Integer '4
		Dim Kplaf(,) As Integer '4
		Dim Kposost(,) As Integer '4
		Dim Kbarea() As Byte
		Dim Dpaket() As String 'Extra
		Dim Kypo As String
		Dim KypoLekt As String
		Dim Kepid As String
		Dim KepiLekt As String
		Dim Kposo As Short
		Dim Ket() As Short
		Dim Kmon() As Byte
		Dim KminMax() As Byte
		Dim KepidAx As Integer
		Dim KposEpid(,) As Short
		Dim KposPlafon As Integer
		Dim Kprog() As Date
		Dim Kethsymb As Integer '4
		Dim Kpetos As Short '2
		Dim Kpmon As Byte
		Dim KposUsed() As Byte 'epilegmeni thesi
		Dim KposAxia(,) As Integer
		Dim KapiAxia As Integer
		Dim KepidDays As Byte
		Dim KhasEpid As Byte
		Dim KuseSymb As Byte
		Dim KuseOld As Byte
		Dim KepidDora As Byte
		Dim Kscode As String
		Dim Kspin As String
		Dim Ksepid As String
		Dim Ksypol As String
		Dim Ksetos As Short '2
		Dim Ksmon As Byte 'server Month
		Dim KsymbLekt As String
		''' <summary>
		''' This and KsymbEpiLekt both get 29 entries (0 to 28) and are read in parallel.
		''' </summary>
		Dim Ksepidomata() As Integer
		Dim KsymbCalced As Boolean
		Dim Kstype As String
		Dim KsymbEpiLekt() As String
		Dim KdtAsth() As Integer '4
		Dim KhrAsth() As Integer ' 4
		Dim KprAsth() As Integer ' 4
		Dim KasthDt() As String
		Dim KflAsth() As Byte
		Dim Kcovid() As Byte 'covid asth flag
		Dim KeggHm As Integer '4
		Dim KeggHours As Integer '4
		''' <summary>
		''' This has 31 entries (0 to 30), the same as Ohmerol, KhmLekt, Hmerol and the rows of
		''' Xores.
		''' </summary>
		Dim Khmerol() As Byte
		Dim Ohmerol() As Byte
		Dim KhmerCh As Byte
		Dim IwrkArg As Byte
		Dim KhmLekt() As String
		Dim Kefap() As String
		Dim Kparat As String 'paratiseis
		Dim Kkyliom As Byte
		Dim Koikodom As Byte
		Dim Kflag As Byte
		Dim Ksympl As Byte
		Dim Kmisthos As Integer '4
		Dim Kaxia() As Integer '4
		Dim Kepidoma As Integer
		Dim Kaxia3 As Integer '4
		Dim KepidAxia() As Integer
		Dim Kprokat() As Integer '4
		Dim Kanadrom As Integer
		Dim KanNoEisf As Integer
		Dim KanEt() As Short '2 xwris daneio
		Dim KanMon() As Byte
		Dim Kprim As Integer
		Dim KprEt() As Short '2
		Dim KprMon() As Byte
		Dim Kisol As Integer '4
		Dim KisEt() As Short '2
		Dim KisMon() As Byte
		Dim Kdaneio As Integer
		Dim KprosDoro As Integer
		Dim KergazAx(,) As Integer '4
		Dim KergodAx(,) As Integer '4
		Dim KergazXart As Integer '4
		Dim KergodXart As Integer '4
		Dim KergazOga As Integer '4
		Dim KergodOga As Integer '4
		Dim Kfmy() As Integer '4
		
		Dim KeisfAll As Integer
		Dim Keee As Integer
		Dim Kmee() As Integer
		Dim Kadeia() As String
		Dim Korom As Short
		Dim KmoMisth As Integer '4 mikto mhn. misth
		Dim Klockrec As Byte
		Dim KlockApd As Byte
		
		''' <summary>
		''' This has 30 rows (0 to 29) by two columns, which does not match the twelve-row shape of
		''' the other two-dimensional K tables.
		''' </summary>
		Dim Ksposo(,) As Integer '4
		
		Dim LastUpd As Date
		Dim KdieHours As Integer
		Dim KapodTakt As Integer
		Dim KapodEk As Integer
		''' <summary>
		''' The Y-prefixed arrays have 18 rows (0 to 17). Yaxia, YergazAx and YergodAx add 12
		''' columns and YepidAxia adds 5, so Yaxia(r, k) lines up with Kaxia(k) and YepidAxia(r, k)
		''' lines up with KepidAxia(k).
		''' </summary>
		Dim Yapod() As Byte
		Dim Yetos() As Short
		Dim Ymonth() As Byte
		Dim Ymisthos() As Integer '4
		Dim Yaxia(,) As Integer
		Dim YepidAxia(,) As Integer
		
		Dim Yaxia3() As Integer '4
		Dim YprosDoro() As Integer '4
		Dim YergazAx(,) As Integer '4
		Dim YergodAx(,) As Integer '4
		Dim Yeee() As Integer
		Dim Ysposo() As Integer
		Dim Yfmy() As Integer
		Dim IasfKlash As Byte
		Dim Iklash As Short '2
		Dim Itekna As Byte
		Dim Ichild As Byte
		Dim IsyntFmy As Short '2
		Dim Iekath As Byte 'ekatomiriako sindesmiko
		Dim IyperTekm As Short '2
		Dim IyperCalc As Byte
		Dim IasfHm As Byte
		Dim IypalOrom As Byte
		Dim IorioAsf As Byte
		
		Dim IeisfTekm As Byte
		Dim IamoibTekm As Byte
		
		Dim Iepox As Byte
		Dim Ieee As Byte
		Dim Imee As Byte
		Dim Iprosayx As Byte
		Dim IactSymb As Byte
		Dim IsymbStart As String
		Dim Iplhres As Byte
		Dim Ifull As Byte
		Dim Iweek As Byte
		Dim Ihours As Byte
		Dim IgenProyp As Short '2
		Dim IkladProyp As Short '2
		Dim IapolProyp As Short '2
		Dim IsumDays As Short '2
		Dim IcalcType As Byte
		Dim Imk() As Byte
		Dim IepidCod() As String
		Dim IepidLekt() As String
		Dim IepidAxia() As Integer
		Dim Iorario As String
		Dim IorarioLekt As String
		Dim Iores(,) As String
		Dim IdialIncl As Boolean
		Dim Idial As String
		Dim IdialOres(,) As String
		Dim Ikad As String
		Dim IkadEid As String
		Dim IkadEidLekt As String
		Dim IeidAsf As String
		Dim IergHours As Integer '4
		Dim IergApod As Integer '4
		Dim IergSymb As Integer '4
		Dim IergTtekm As Integer '4
		Dim IergAtekm As Integer '4
		Dim Ipenth As Boolean
		Dim Iepag As String
		Dim IhasXart As Boolean
		Dim Ixart As Byte
		Dim IapolTyp As Byte
		Dim Itsmede As Byte
		Dim Ifor As Byte
		Dim IeisfAll As Byte
		
		Dim IorMhn As Byte
		Dim IorEtos As Short '2
		Dim Idaskal As Byte
		Dim I45 As Byte
		Dim IuseKlash As Byte
		Dim IadEidSk As Byte
		
		Dim KposDec As Integer
		Dim KposMon As Integer
		
		''' <summary>
		''' The A-prefixed arrays through Aika each get 60 entries (0 to 59). So do Ytypes, Yday,
		''' Yapo, Yeos, Oapo, Oeos and Repo.
		''' </summary>
		Dim Atype() As Short '2
		Dim Adays() As Byte
		Dim Ahmer() As Integer '4
		Dim Aapod() As Integer '4
		Dim AergazAx() As Integer '4
		Dim AergodAx() As Integer '4
		Dim Aeee() As Integer '4
		Dim Amee() As Integer '4
		Dim Akyriak() As Byte
		Dim Apaket() As String
		Dim Aepik() As Byte
		Dim Aapo() As String
		Dim Aeos() As String
		Dim Apos() As Byte
		Dim Aika() As String
		Dim Sapod As Integer '4
		Dim Skrat As Integer '4
		Dim Sepid As Integer '4
		Dim Syper As Integer '4
		Dim SnoTakt As Integer '4
		Dim Kexodo() As Integer
		Dim Splhr As Integer '4
		Dim RestAsf As Short '2
		Dim MoreThree As Byte
		Dim MoreThreeCovid As Byte
		Dim PrevAsth As Integer '4
		''' <summary>
		''' This is a 64-bit Long, while PrevAsth and the fields around it are 32-bit Integer.
		''' Copying into it widens without loss. Copying back narrows implicitly under Option Strict
		''' Off and throws OverflowException at run time when the value is outside the Integer
		''' range.
		''' </summary>
		Dim PrevAsthCovid As Long '8hmerominies
		Dim SynAsth As Integer '4
		Dim SynRst As Integer '4
		Dim SynRstApol As Integer '4
		Dim SynYper As Integer '4
		Dim SynMhn As Byte
		Dim SynMhnApol As Byte
		Dim Iproslipsi() As String
		Dim Iapoxorisi() As String
		Dim Iapenerg As String
		Dim Ienerg As String
		Dim Iepan As Byte
		Dim IdoroDays As Short '2
		Dim IdoroHours As Short '2
		Dim Iproidop() As String
		Dim Idays() As Byte
		Dim ImorePros As Boolean
		Dim SumApod As Integer '4
		Dim SumEisfAll As Integer '4
		Dim SumAxia As Integer '4
		Dim SumForos As Integer '4
		Dim SumMon As Byte
		Dim BackSumMon As Byte
		Dim IergMonth As Byte
		'proswrina stoixeia
		Dim Hmeres As Integer '4
		Dim Hour As Integer '4
		Dim Days As Short '2
		Dim Hmerol() As Byte
		Dim Phmeres As Integer '4
		Dim Phour As Integer '4
		Dim Pdays As Short '2
		Dim Apods() As Integer '4
		Dim EpidAx As Integer '4
		Dim ErgazAx() As Integer '4
		Dim ErgodAx() As Integer '4
		
		Dim Pcode As String
		Dim Jcode As String
		
		Dim Odays As Short '2
		Dim Ohmeres() As Integer '4
		Dim Okyriak() As Byte
		Dim Oapol() As Byte
		Dim Odiast() As String
		Dim Otriet As Byte
		Dim Oprtpro() As Byte
		Dim Ksyntax As Byte
		Dim KanaTyp As Byte
		Dim KdehPos As Single
		Dim Period As String
		Dim KepidT As Integer
		Dim EhmGenDt As String
		Dim Ytypes() As Byte
		Dim Yday() As Byte
		Dim Yapo() As String
		Dim Yeos() As String
		Dim Oapo() As String
		Dim Oeos() As String
		
		Dim Repo() As String
		
		Dim Xhmer As String
		Dim Xadia As String
		Dim Xasth As String
		Dim Xores(,) As String
		Dim Xmo As Integer '4
		Dim XlstWeekHours() As Integer '4
		Dim Orism As Byte
		Dim OthPrg As Byte
		Dim DaysYear() As Integer '4
		Dim Is25Year As Boolean
		Dim EergTyp As Byte
		Dim ProgCode As String
		Dim Is4d40h As Boolean
		Dim IsPractice As Boolean 'practiki askisi
		
		''' <summary>
		''' Each ReDim here has no Preserve, so it allocates a new array and throws away any earlier
		''' contents. Numeric and Byte elements start at zero, String elements at Nothing, and Date
		''' elements at Date.MinValue. The number given is the upper bound, so ReDim Khours(11)
		''' yields 12 elements. Scalar fields are not touched. Because Kinrec is a structure, this
		''' must be called on the variable or array element itself; calling it on a copy, such as a
		''' value returned by a property, sizes only the copy.
		''' </summary>
		Public Sub Initialize()
			ReDim Khours(11)
			
			ReDim KhoursSyn(3)
			ReDim Ktakt(19)
			
			ReDim KepidCod(4)
			ReDim KepidLekt(4)
			ReDim KepAsf(4)
			
			ReDim KepFmy(4)
			ReDim KepTakt(4)
			ReDim KepEfap(4)
			ReDim KepYper(4)
			ReDim KepType(4)
			ReDim KepVar(4)
			ReDim KepEpi(4)
			
			ReDim KepPoso(4)
			ReDim KepPos(4)
			ReDim KepEidos(4)
			ReDim KepAll(4)
			ReDim KepMax(4)
			ReDim KepBebApod(4)
			ReDim KepThl(4)
			
			
			ReDim KtamCod(11)
			ReDim KtamLekt(11)
			
			ReDim KtamEpag(11)
			ReDim KtamEpik(11)
			ReDim Ktameio(11)
			
			ReDim KallKin(11)
			ReDim Ktekm(11)
			ReDim Kcalc(11)
			ReDim Kplafon(11)
			ReDim Kasf(11)
			ReDim Kpaket(11)
			
			ReDim Keisf(11, 3)
			ReDim Kconst(11, 3)
			ReDim Kplaf(11, 3)
			ReDim Kposost(11, 3)
			
			ReDim Kbarea(11)
			ReDim Dpaket(11)
			ReDim Ket(1)
			ReDim Kmon(1)
			ReDim KminMax(1)
			
			ReDim KposEpid(1, 3)
			ReDim Kprog(1)
			ReDim KposUsed(1)
			' KposAxia, KergazAx and KergodAx are each 12 rows by 2 columns.
			ReDim KposAxia(11, 1)
			
			ReDim Ksepidomata(28)
			ReDim KsymbEpiLekt(28)
			
			ReDim KdtAsth(5)
			ReDim KhrAsth(5)
			ReDim KprAsth(5)
			ReDim KasthDt(11)
			ReDim KflAsth(5)
			ReDim Kcovid(2)
			
			ReDim Khmerol(30)
			ReDim Ohmerol(30)
			
			ReDim KhmLekt(30)
			ReDim Kefap(1)
			
			ReDim Kaxia(11)
			
			ReDim KepidAxia(4)
			ReDim Kprokat(3)
			ReDim KanEt(1)
			ReDim KanMon(1)
			ReDim KprEt(1)
			ReDim KprMon(1)
			
			ReDim KisEt(1)
			ReDim KisMon(1)
			ReDim KergazAx(11, 1)
			ReDim KergodAx(11, 1)
			
			
			ReDim Kfmy(1)
			ReDim Kmee(1)
			ReDim Kadeia(5)
			ReDim Ksposo(29, 1)
			ReDim Yapod(17)
			
			
			ReDim Yetos(17)
			ReDim Ymonth(17)
			ReDim Ymisthos(17)
			' 18 rows by 12 columns gives 216 Integer elements; YergazAx and YergodAx have the
			' same shape.
			ReDim Yaxia(17, 11)
			ReDim YepidAxia(17, 4)
			ReDim Yaxia3(17)
			ReDim YprosDoro(17)
			ReDim YergazAx(17, 11)
			ReDim YergodAx(17, 11)
			ReDim Yeee(17)
			ReDim Ysposo(17)
			ReDim Yfmy(17)
			ReDim Imk(1)
			ReDim IepidCod(4)
			ReDim IepidLekt(4)
			ReDim IepidAxia(4)
			' Iores is 7 rows by 4 columns, while IdialOres below has the same 7 rows but only 2
			' columns.
			ReDim Iores(6, 3)
			ReDim IdialOres(6, 1)
			ReDim Atype(59)
			ReDim Adays(59)
			ReDim Ahmer(59)
			ReDim Aapod(59)
			ReDim AergazAx(59)
			ReDim AergodAx(59)
			
			ReDim Aeee(59)
			ReDim Amee(59)
			ReDim Akyriak(59)
			ReDim Apaket(59)
			ReDim Aepik(59)
			ReDim Aapo(59)
			ReDim Aeos(59)
			ReDim Apos(59)
			ReDim Aika(59)
			ReDim Kexodo(4)
			ReDim Iproslipsi(9)
			ReDim Iapoxorisi(9)
			ReDim Iproidop(9)
			ReDim Idays(9)
			ReDim Hmerol(30)
			
			ReDim Apods(11)
			ReDim ErgazAx(11)
			ReDim ErgodAx(11)
			ReDim Ohmeres(4)
			ReDim Okyriak(3)
			ReDim Oapol(3)
			ReDim Odiast(7)
			ReDim Oprtpro(3)
			
			ReDim Ytypes(59)
			ReDim Yday(59)
			ReDim Yapo(59)
			ReDim Yeos(59)
			ReDim Oapo(59)
			
			ReDim Oeos(59)
			
			ReDim Repo(59)
			
			' Xores is 31 rows by 4 columns, matching the 31 entries of Khmerol and Hmerol.
			ReDim Xores(30, 3)
			ReDim XlstWeekHours(1)
			ReDim DaysYear(11)
			
		End Sub
		
	End Structure
	
	''' <summary>
	''' KylRec holds only four String fields and no arrays, so it needs no setup; each field is
	''' Nothing until assigned.
	''' </summary>
	Public Structure KylRec
		Dim Ecode As String
		Dim Eergaz As String
		Dim Eodays As String
		Dim Endays As String
	End Structure
	
	''' <summary>
	''' WinPosTp holds two Integer fields that default to zero, and assigning it copies both values.
	''' </summary>
	Public Structure WinPosTp
		Dim Top As Integer
		Dim Left As Integer
	End Structure
	
End Module
