' Holds the form's private working state and sets up the form itself. The fields cover settings
' defaults, serial-port choice, sensor and alarm flags, and a table of per-sensor values. Because
' the class is Partial, every field declared here is visible to all declarations of the class,
' which read and write the same values. The constructor builds the form's controls and then
' installs a process-wide handler that reports otherwise uncaught exceptions in a message box.
Option Explicit On
Option Infer Off

Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Security.Cryptography


Partial Public Class JLCII
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' CT starts at 99 and CTo at 0, so the two hold different values until one of them is
    ''' assigned.
    ''' </summary>
    Dim CT As UShort = 99
    Dim CTo As UShort = 0
    Dim ts_lastselection As String = "none"
    Dim v0 As Integer = 0
    Dim v00 As Integer = 0
    Dim blog As Boolean = False
    Dim justselecting As Boolean = False
    Dim SWver As String = "6.1.0.1 JLC7 preBeta Apr-16 2014"
    Dim ImotCalVal As Integer = 0
    Dim IMC As Boolean = False
    Dim BID As Boolean = False
    Dim BIDever As Boolean = False
    Dim mpxOK As Boolean = False
    Dim jlogtypeselected As Boolean = True
    Dim started As Boolean = False

#Region "Settings"
    'Port and Settings
    Dim baud As Integer = 9600
    Dim smode As Integer = 0 ' set default setup mode
    Dim smodeline As Integer = 0 ' set default setup parameterset
    Dim lmode As Integer = 0 'set default logger mode
    'Logparameters
    Dim npoles As Integer = 6
    Dim justreading_tpinion As Double = 0
    Dim justreading_tgear As Double = 0
    Dim hzr01val As Double = 0 '0,1Hz resolution
    ''' <summary>
    ''' This copy is a UShort, so it keeps whole counts from 0 to 65535, while its Double twin above
    ''' can hold fractions.
    ''' </summary>
    Dim justreading_hzr01val As UShort = 0 '0,1Hz resolution
    Dim hzr001val As Double = 0 '0,01Hz resolution
    Dim justreading_hzr001val As UShort = 0 '0,01Hz resolution
    Dim r1v As Integer = 0 'ratio numerator
    Dim r01v As Integer = 0 'ratio numerator after decimal point
    Dim justreading_r01v As Integer = 0
    Dim r001v As Integer = 0 'ratio numerator after 2 decimal points
    Dim justreading_r001v As Integer = 0
    'value, hML, LZ sensor type, on if the 2 or 4 blades gear sensor we are using has an even number of magnets
    Dim usegear As Boolean = True

    'gear ratio input type
    Dim ratiovalI As UShort = 1
    Dim ratiovalF As UShort = 0
    'Parameter change timer
    Dim setlogstop As UInteger = 0 'setting flag
    Dim LSextrpm As Double = 0
    Dim logreset As UInteger = 0
    Dim hpwflag As UInteger = 0

    Dim capalim As Integer = 0
    Dim voltagelimit0 As Integer = 0
    Dim voltagelimit1 As Integer = 0
    Dim TPAlimit As Integer = 0
    Dim ubecdipflag As Integer = 0
    Dim ratiotype As UShort = 0
    Dim language As String = "DE"
    Dim popup As Integer = 0
    Dim didread As Boolean = False
#End Region

    Dim extt1 As Integer = 0
    Dim extt2 As Integer = 0
    Dim extt3 As Integer = 0
    Dim extt4 As Integer = 0
    Dim extt5 As Integer = 0
    Dim ext1c As Boolean = False
    Dim ext2c As Boolean = False
    Dim ext3c As Boolean = False
    Dim ext4c As Boolean = False
    Dim ext5c As Boolean = False
    Dim exttcomp As Integer = 0
    Dim alarmlin As Integer = 0
    Dim outalarm As Integer = 0
    Dim generalalarmstring As String = ""
    Dim capalarmstring As String = ""
    Dim ubecalarmstring As String = ""
    Dim tempsensor As String = "none"
    Dim PPR As Integer = 0
    Dim motor As Boolean = False
    Dim BL As Boolean = False
    Dim rpmpolenumber As Integer = 6


    ' SD-Card Logfile
    Dim FTDIBC As Integer
    ''' <summary>
    ''' FTDIBC and monoflag have no initializer, so Visual Basic gives them 0 and False when the
    ''' form is created.
    ''' </summary>
    Dim monoflag As Boolean



    Dim COMuse As String = "-"
    Dim COMsetever As String = "-"
    ''' <summary>
    ''' Field initializers run in declaration order, so COMuselast copies COMuse's "-". If it were
    ''' moved above COMuse, it would copy Nothing instead.
    ''' </summary>
    Dim COMuselast As String = COMuse

    Dim ftdispeed As Integer = 4
    Dim ftdispeedclean As Integer = 4


    Dim altypeoffset As Integer = 128
    Dim linetype As String = " (Morse)"
    ''' <summary>
    ''' Message has no initializer, so it starts as Nothing rather than an empty string, unlike the
    ''' alarm strings below.
    ''' </summary>
    Dim Message As String
    Dim TWIbus As Boolean = False
    Dim needsadapter As Boolean = False


    ''' <summary>
    ''' Each of the sixteen mpx value fields starts at 16, which is the highest valid index of the
    ''' mpxsensors arrays.
    ''' </summary>
    Dim mpxubatval As Integer = 16
    Dim mpximotval As Integer = 16
    Dim mpxrpmuval As Integer = 16
    Dim mpxtpaval As Integer = 16
    Dim mpxcapaval As Integer = 16
    Dim mpxubecval As Integer = 16
    Dim mpxibecval As Integer = 16
    Dim mpxthrval As Integer = 16
    Dim mpxpwmval As Integer = 16
    Dim mpxrpmmval As Integer = 16
    Dim mpxerpmval As Integer = 16
    Dim mpxt1val As Integer = 16
    Dim mpxt2val As Integer = 16
    Dim mpxt3val As Integer = 16
    Dim mpxt4val As Integer = 16
    Dim mpxt5val As Integer = 16
    ''' <summary>
    ''' In Visual Basic the number in New Integer(16) is the upper bound, so each array has 17
    ''' elements, indexed 0 to 16, all starting at 0.
    ''' </summary>
    Dim mpxsensors() As Integer = New Integer(16) {}
    Dim mpxsensors2() As Integer = New Integer(16) {}


    Dim jlogtype As Integer = 0
    Dim jbcena As Boolean = False
    Dim jbcena_readfile As Boolean = False
    Dim brc As Integer = 0
    Dim exts_again As Boolean = False
    Dim hottdetected As Boolean = False
    Dim HoTT As Boolean = False
    Dim brshowvisiblelast As Boolean = False
    Dim fbrvisiblelast As Boolean = False
    Dim brsvckdever As Boolean = False
    Dim jbcmsgshown As Boolean = False
    Dim COMuseLastset As String = ""
    Dim hott2mpx1st As Boolean = False
    Dim HSS As Integer = 0

    Dim HVBECnumber As Integer = 0
    Dim CMextTnotice As Boolean = False
    Dim L35disabled As Boolean = False

    Dim InitialHeight As Integer = 0

    Dim minspeedval As Integer = 0
    Dim maxspeedval As Integer = 0

    Dim IFmsgSent As Boolean = False
    Dim IFmsgSent2 As Boolean = False
    Dim IFmsgSent3 As Boolean = False
    Dim IFmsgSentsbusFc As Boolean = False
    Dim pitotmsg As Boolean = False
    Dim readselect1 As Boolean = False
    Dim readselect2 As Boolean = False
    Dim besseranders As Boolean = True
    Dim CVSena As Boolean = False

    Dim HVBECena As Boolean = False
    Dim AH3ena As Boolean = False

    Dim TMV As Integer = 39
    Dim CMV As Integer = 43
    Dim OOB As Integer = 15
    Dim OOIRD As Integer = 20

    Dim cellFile As Integer = 0

    Dim pCT As Integer = 0 ' previous telem type
    Dim prevmodestring As String = ""

    Dim CAcolorRed As Boolean = False
    Dim CACsaved As Boolean = False
    Dim ANcolorOrange As Boolean = False
    Dim ANCsaved As Boolean = False
    Dim w19k2yellow As Boolean = False
    Dim w19k2csaved As Boolean = False

    ''' <summary>
    ''' The declared bound of 7 gives eight Char slots, indexed 0 to 7, and each starts as Chr(0).
    ''' </summary>
    Dim tempstr(7) As Char

    Dim readCT As Boolean = True


    Dim last_et1 As Integer = 0
    Dim last_et2 As Integer = 0
    Dim last_et3 As Integer = 0
    Dim last_et4 As Integer = 0
    Dim last_et5 As Integer = 0

    Dim rpmSENSEtype As Integer = 0
    Dim SBreg As Boolean = False
    Dim JeConf As String = "0"
    Dim mAhpw As Boolean = False


    ''' <summary>
    ''' InitializeComponent runs first, so the controls exist before anything else touches the form.
    ''' The handler is attached to the whole AppDomain, so it also sees uncaught exceptions raised
    ''' on other threads, not just on the UI thread.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
    End Sub

    ''' <summary>
    ''' ExceptionObject.ToString() includes the exception type, message and stack trace. This event
    ''' only reports the exception: it does not catch it, so when the exception is terminating the
    ''' runtime still ends the process after OK is pressed.
    ''' </summary>
    Private Sub OnUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        MessageBox.Show(e.ExceptionObject.ToString(), _
        "Ich hau' in'n Sack.. / Houston we have a problem..", _
        MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

End Class
