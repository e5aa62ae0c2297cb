Imports BradeRo.SupportObj

''' <summary>
''' Small LAS files shared by the tests, and the steps every job test takes.
''' </summary>
Public Module LasTexts

    Private Const V20 As String = "~VERSION INFORMATION
VERS.   2.0 : CWLS LOG ASCII STANDARD - VERSION 2.0
WRAP.   {0} : One line per depth step
"
    Private Const Well As String = "~WELL INFORMATION
STRT.M   1000.0 : Start depth
STOP.M   1002.0 : Stop depth
STEP.M   0.5 : Step
NULL.    -999.25 : Null value
COMP.    ACME OIL : Company
WELL.    ACME 1-2 : Well
FLD .    WILDCAT : Field
LOC .    01-02-003-04W5 : Location
DATE.    2020-01-01 : Log date
UWI .    100010200304W500 : Unique well id
API .    42-501-20130-03-00 : API number
~CURVE INFORMATION
DEPT.M   : Depth
GR  .GAPI : Gamma ray
RHOB.K/M3  : Bulk density: corrected
~PARAMETER INFORMATION
RMF .OHMM  0.5 : Mud filtrate resistivity
RM  .OHMM  1.2 : Mud resistivity
"

    ''' <summary>LAS 2.0, one line per depth, 5 depths 1000 to 1002, a null at 1000.5.</summary>
    Public ReadOnly L20 As String = Crlf(String.Format(V20, "NO") & Well & "~A  DEPT GR RHOB
1000.0 50.0 2500
1000.5 -999.25 2510
1001.0 60.0 2520
1001.5 65.0 2530
1002.0 70.0 2540
")

    ''' <summary>The same file wrapped.</summary>
    Public ReadOnly L20W As String = Crlf(String.Format(V20, "YES") & Well & "~A
1000.0
 50.0 2500
1000.5
 -999.25 2510
1001.0
 60.0 2520
1001.5
 65.0 2530
1002.0
 70.0 2540
")

    ''' <summary>LAS 1.2: the text items of ~W hold their value after the colon.</summary>
    Public ReadOnly L12 As String = Crlf("~VERSION INFORMATION
VERS.   1.2: CWLS LOG ASCII STANDARD -VERSION 1.2
WRAP.   NO: One line per depth step
~WELL INFORMATION
STRT.M        1000.0000:
STOP.M        1000.5000:
STEP.M           0.5000:
NULL.          -999.25:
COMP.          COMPANY:   ANY OIL COMPANY INC.
UWI .   UNIQUE WELL ID:   100123401234W500
~CURVE INFORMATION
DEPT.M   : 1  DEPTH
GR  .GAPI: 2  GAMMA RAY
~A
1000.0 50
1000.5 55
")

    ''' <summary>LAS 3.0 with DLM COMMA, a tops section and a time curve.</summary>
    Public ReadOnly L30 As String = Crlf("~Version
VERS. 3.0 : CWLS LOG ASCII STANDARD - VERSION 3.0
WRAP. NO : One line per depth step
DLM . COMMA : Delimiting character
~Well
STRT.M 1000.0 : Start
STOP.M 1001.0 : Stop
STEP.M 0.5 : Step
NULL. -999.25 : Null
~Log_Definition
DEPT.M : Depth {F}
GR  .GAPI : Gamma ray {F}
~Tops_Definition
TOPT. : Top {S}
~Tops_Data | Tops_Definition
Viking
~Log_Data | Log_Definition
1000.0,50.0
1000.5,
1001.0,60.0
")

    ''' <summary>LAS 2.0 indexed by time.</summary>
    Public ReadOnly LTime As String = Crlf("~V
VERS. 2.0 :
WRAP. NO :
~W
STRT.S 0 :
STOP.S 2 :
STEP.S 1 :
NULL. -999.25 :
~C
TIME.S :
DEPT.M :
GR  .GAPI :
~A
0 1000.2 50
1 1000.9 55
2 1001.7 60
")

    Public Const NotLas As String = "just some text" & vbCrLf

    Public Function Crlf(ByVal text As String) As String
        Return text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
    End Function

    Public Function SelectNew(ByVal ParamArray contents() As String) As String()
        Return MainWindowTests.SelectNew(contents)
    End Function

    Public Function Last(Of T As Form)() As T
        Return Main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>The program's active file list.</summary>
    Public Function Wells() As String()
        Return New WellList().GetWellList().Cast(Of String).ToArray()
    End Function

    ''' <summary>The one file on the active list, read.</summary>
    Public Function Result() As String
        Assert.Single(Wells())
        Return File.ReadAllText(Wells()(0))
    End Function

    ''' <summary>The names of the files on the active list without their extension.</summary>
    Public Function Stems() As String()
        Return Wells().Select(AddressOf LasFunctions.FileName_NoExt).ToArray()
    End Function

End Module
