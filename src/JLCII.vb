<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposing an IContainer disposes each component added to it, so the components placed in
    ''' this container are released along with it. The field is Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so any method of the class with a Handles clause on
    ''' one of them is attached to whatever control the field holds. Assigning a different control
    ''' moves those handlers to the new one. Friend lets other code in the same assembly reach the
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Expert1 As System.Windows.Forms.Button
    Friend WithEvents Standard1 As System.Windows.Forms.Button
    Friend WithEvents AdapterNeeded As System.Windows.Forms.Button
    Friend WithEvents SBUSregister As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox also raises SelectedIndexChanged when code sets SelectedIndex, so handlers tied
    ''' to it run on programmatic changes as well as on user picks.
    ''' </summary>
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
    ''' <summary>
    ''' A RectangleShape is not a Control and is not in the form's Controls collection. It is
    ''' reached through the Shapes collection of its ShapeContainer.
    ''' </summary>
    Friend WithEvents DisplayItems As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents CCfilterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CCfilterLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls
    ''' directly. A long-running handler blocks the whole form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label113 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both timers raise Tick through the same UI message loop, so a Timer1 handler and a Timer2
    ''' handler never run at the same time.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label

#Region "   Variables   "

    ''' <summary>
    ''' These fields are per instance, not Shared, so each open JLCII form keeps its own values.
    ''' Integer fields start at 0 and String fields at Nothing until code assigns them.
    ''' </summary>
    Private tpinion As Integer
    Private tgear As Integer
    Private conflineRead As String
    Private confline As String

    '-------------COMbox and ftdibox sets------------------------------------------------------
    Private rememberedCOMuse As Integer
    Private rememberedftdispeed As Integer


    '---------------------------RESIZE----------------------------
    Private MeW As Integer
    Private MeH As Integer

    'From PitotV1x02:
    Private exttempsensors_last As String

    ''' <summary>
    ''' In Visual Basic, comparing a Nothing string with = against an empty string gives True.
    ''' Calling a member such as Length on it throws NullReferenceException instead.
    ''' </summary>
    Private lastjlog2 As String
    '-------------------------------------------

    '-----------OptBytes----------
    Private SwENAstatus As Integer

    Private lastCOM As String

    Private savedJLog2 As String


#End Region
End Class
