' Shared global state for the whole program, held as public module-level variables that any form
' or routine can read and change. YCHECK reads the model data from here, using the counts such as
' NPOIN, NELEM, NFORC, NLOAD and NMATS as upper bounds for 1-based loops over the arrays. Output
' arrays and drawing and option settings sit in the same shared pool. Nothing here sets an initial
' value, so each array must be sized and filled before a routine indexes it.
Option Explicit On
Imports System
Imports System.drawing.color
Imports System.drawing.Imaging

Module Module1
    ''' <summary>
    ''' Under VB.NET list rules, every name before the closing As String is typed String, not only
    ''' the last one.
    ''' </summary>
    Public TITLEX, FL1, FL2, FL3, FL4, FL5, FL9, DR0, DR1, FL0, DRX, MJ, MJ1 As String

    Public SJ As Single
    Public DJ As Double
    ''' <summary>
    ''' Each of these arrays is declared with upper bound 3, so it holds indices 0 through 3.
    ''' </summary>
    Public CC(3), CU(3), CV(3), CW(3) As Double
    Public EXTMIN(3), EXTMAX(3), DXFSC(3) As Single
Public MARIONVER As String
Public SINKI, MARIAN, KYOKU As Integer
''' <summary>
''' YCHECK sets KEYWORD to 3 or 4 when it finds an error and never clears it.
''' </summary>
Public KEYWORD, KEYWORDT As Integer

''' <summary>
''' These counters are public, so YCHECK's loops run on shared variables. A routine called inside
''' one of those loops that also uses I, J or K would change that loop's position.
''' </summary>
Public I, J, K, L, M, N, II, JJ, KK, LL, MM, NN As Integer
Public IPOIN, IELEM, IBOUN, IFORC, ILOAD, IMATS, ICUTN As Integer
Public LPOSI, INDIS As Integer
Public NPROP, NNODP As Integer
Public NDOFS, NDIME, NTDOF, NEDOF, IDIME, JDIME As Integer

Public JIGEN As Integer
Public NPOIN, NELEM, NBOUN, NFORC, NLOAD, NMATS, MCUTN As Integer
Public GRAVI As Single
Public HGRAV As Integer

Public PAI As Double
''' <summary>
''' YCHECK reads COORD(node, 1 to 3) as the x, y and z of a node. It reads LNODS(element, 1) and
''' LNODS(element, 2) as the start and end node numbers, with 0 treated as unset.
''' </summary>
Public COORD(,) As Double
Public LNODS(,) As Integer
Public LMATS() As Integer
''' <summary>
''' YCHECK compares each entry with "X", "Y" or "Z" to learn an element's y-axis direction.
''' </summary>
Public YCODL() As String
Public YCODP(,) As Single

Public CUTLE() As Single
Public BUZAIL() As Single
Public NCUTP() As Integer
''' <summary>
''' YCHECK treats the value 1 in any of columns 1 to 12 of an element's row as an end release.
''' </summary>
Public LCODE(,) As Integer
Public LBOUN() As Integer
Public FIXED() As Long
Public VFIXD(,) As Single
Public LFORC() As Integer
Public LLOAD() As Integer
Public FORCE(,) As Single
Public VLOAD(,) As Single
Public PROPS(,) As Single
Public MATER() As String
Public HLOAD(,) As Integer

Public FSCALE As Single
Public WGRAV() As Integer
Public ZAKTL() As Single
Public XPOSI() As Double
Public SIGMAC() As Double
Public SGMABY() As Double
Public SGMABZ() As Double
Public TOTALSGM() As Double
Public AFORC(,) As Double
Public BFORC(,) As Double
Public ASDIS() As Double
Public EFORC() As Double
Public AXIAL() As Double
Public SHEAY() As Double
Public SHEAZ() As Double
Public BENDY() As Double
Public BENDZ() As Double
Public TORTX() As Double
Public P1, P2, P3, P4, P5 As Single
Public ACW As Double
''' <summary>
''' With no As clause, these variables are Object.
''' </summary>
Public CHK, CHKI, CHKJ
Public EQ() As Double
Public EF() As Double
Public TC(,,) As Double
Public ZERO As Single
Public X, Y As Single
'DXF出力用変数宣言
Public DXFZU As Integer '各出力図面用ファイル番号
Public DXFA, DXFB, DXFC As String  '各出力図面用ファイル名
Public DASDIS(,) As Single
Public ASMAX As Single
Public DXFSCALE As Single
Public ASSCALE, DIMSCALE, LTSCALE, TEXTP, TEXTE As Single
Public CLRP, CLRE As String
Public RPO, LBO, LFO, YAF, TEXTF, LLO, LLP, TEXTL, LYY, HENIMAX, MTMAX, TEXTM As Single
Public CUTMT, MTJIK As Integer
Public CLRPM, CLRB, CLRF1, CLRF2, CLRL1, CLRL2, CLRY, CLRH, CLRM1, CLRM2 As String
Public SETPR As Single
Public JMATS, KMATS As Integer
'オプション画面設定
Public OUTPO, OUTEL, OUTPM, OUTBO, OUTFO, OUTFN, OUTLO, OUTLN, OUTYY, OUTHE, OUTMT As String
Public POISSON As Single
'プロパティ選択
Public EPROP() As String   '弾性係数データベース
Public KPROP() As String   '断面寸法パラメータ
Public SPROP(,) As Single   '入力断面寸法

Public KGOUSEI As Integer
End Module
