<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Expert1 As System.Windows.Forms.Button
    Friend WithEvents Standard1 As System.Windows.Forms.Button
    Friend WithEvents AdapterNeeded As System.Windows.Forms.Button
    Friend WithEvents SBUSregister As System.Windows.Forms.Button
    Friend WithEvents JETIEXconf As System.Windows.Forms.ComboBox
    Friend WithEvents Labeljetiexconf As System.Windows.Forms.Label
    Friend WithEvents LabelSBUSregister As System.Windows.Forms.Label
    Friend WithEvents JETIexTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents VoltageBox As System.Windows.Forms.PictureBox
    Friend WithEvents Expert2 As System.Windows.Forms.Button
    Friend WithEvents Standard2 As System.Windows.Forms.Button
    Friend WithEvents mAhPreWarnButton As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents UDwiring As System.Windows.Forms.Button
    Friend WithEvents RatioByGear As System.Windows.Forms.Button
    Friend WithEvents RatioNumerical As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents DB2Button As System.Windows.Forms.Button
    Friend WithEvents DB2 As System.Windows.Forms.ComboBox
    Friend WithEvents DB2label As System.Windows.Forms.Label
    Friend WithEvents Kport As System.Windows.Forms.ComboBox
    Friend WithEvents Kbutton As System.Windows.Forms.Button
    Friend WithEvents KportLabel As System.Windows.Forms.Label
    Friend WithEvents OptPortLabel As System.Windows.Forms.Label
    Friend WithEvents GWbutton As System.Windows.Forms.Button
    Friend WithEvents LObutton As System.Windows.Forms.Button
    Friend WithEvents FULLbutton As System.Windows.Forms.Button
    Friend WithEvents iFULLbutton As System.Windows.Forms.Button
    Friend WithEvents CVSproperties As System.Windows.Forms.Label
    ''' <summary>
    ''' A PowerPacks RectangleShape is painted only while it belongs to a ShapeContainer, the
    ''' control that hosts and draws it.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents DisplayItems As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents CCfilterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CCfilterLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls
    ''' directly. A long-running handler blocks the whole form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label

#Region "   Constants   "

    ''' <summary>
    ''' Every constant in this region has a distinct value, and all lie within 0 to 255, the range
    ''' of a single Byte.
    ''' </summary>
    Private Const M322 As Integer = 0
    Private Const M322V As Integer = 1
    Private Const M322BID As Integer = 2
    Private Const M322B As Integer = 3
    Private Const M322BV As Integer = 4
    Private Const M322A As Integer = 5

    ''' <summary>
    ''' M322AP2 is 7 but is declared before M322AV, which is 6, so these values do not follow
    ''' declaration order. Give any new constant a value unused by the others rather than the next
    ''' number in line.
    ''' </summary>
    Private Const M322AP2 As Integer = 7
    Private Const M322AV As Integer = 6
    Private Const M322AVP1 As Integer = 8

    ''' <summary>
    ''' Values from 100 upward sit apart from the 0 to 8 group above, so either group can gain
    ''' entries without colliding with the other.
    ''' </summary>
    Private Const MD322 As Integer = 100
    Private Const MD322V As Integer = 101

    ''' <summary>
    ''' 255 is the largest value a Byte can hold, so no value in that range can sit above SDmeas.
    ''' </summary>
    Private Const JBTL As Integer = 254
    Private Const SDmeas As Integer = 255

#End Region

#Region "   Variables   "

    Private tpinion As Integer
    Private tgear As Integer
    Private conflineRead As String
    Private confline As String

    '----------------------EX TEMP & RPM VARIABLES------------------------------------

    '--------------------------------------------------------------------------------

    '-----------SHOW WIRING INSTRUCTIONS------------------------------------
    '-------------MAPPING OF MPXs ------------------------------------------

    '---------------JLOG TYPE-------------------------------------------------

    '-------------COMbox and ftdibox sets------------------------------------------------------
    Private rememberedCOMuse As Integer
    Private rememberedftdispeed As Integer


    '---------------------------RESIZE----------------------------
    Private MeW As Integer
    Private MeH As Integer

    '------------HoTT1-----------------

    '------------------HSS---------------------------

    'From PitotV1x02:
    Private exttempsensors_last As String

    Private lastjlog2 As String
    '-------------------------------------------

    '-----------OptBytes----------
    Private SwENAstatus As Integer

    '------------ FILES ---------------------

    '------------ CVS ---------------------

    '------------ GUI ---------------------

    '------------CRITICAL ALARMS
    '--------------ANCHOR ALARMS
    '--------------19kBaud WARNING

    Private lastCOM As String

    Private savedJLog2 As String


#End Region
End Class
