' Declares a Windows Forms dialog for editing the settings of a DPM device. Labelled combo boxes
' sit in group boxes and table layout panels covering recording quality, microphone directivity,
' edit mode, four display-info slots, backlight, and a grid of smart-button actions for three
' buttons across several device modes. Every control is declared Friend WithEvents, so event
' handlers can bind to it with Handles clauses. Private fields hold the device, its settings and
' its capabilities interfaces, along with ready, disconnected and series flags and two notices for
' options that depend on firmware version.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DPMConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRecQuality As System.Windows.Forms.Label
    Friend WithEvents lblRecMicDirectivityDesk As System.Windows.Forms.Label
    Friend WithEvents cmbDictateMicDirHand As System.Windows.Forms.ComboBox
    Friend WithEvents lblActiveProfile As System.Windows.Forms.Label
    Friend WithEvents gbEditMode As System.Windows.Forms.GroupBox
    Friend WithEvents cmbEditMode As System.Windows.Forms.ComboBox
    Friend WithEvents gbDisplayInfo As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDisplayInfo4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisplayInfo3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisplayInfo2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDisplayInfo1 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gbBacklight As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBacklight As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanelBarcode As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gbSmartButtons As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanelSmartButtons As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Smart-button combo boxes form a grid with one box per button (1 to 3) for each mode:
    ''' Playback, RecordStandby, Record, Stop and StopEmpty, matching the mode labels below.
    ''' </summary>
    Friend WithEvents cmbSmart3Playback As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart2Playback As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart1Playback As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart3RecordStandby As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart2RecordStandby As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart1RecordStandby As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart3Record As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart2Record As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart1Record As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart3Stop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart2Stop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart1Stop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart3StopEmpty As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSmart2StopEmpty As System.Windows.Forms.ComboBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblSmartButton3 As System.Windows.Forms.Label
    Friend WithEvents lblSmartButton2 As System.Windows.Forms.Label
    Friend WithEvents lblSmartButton1 As System.Windows.Forms.Label
    Friend WithEvents cmbSmart1StopEmpty As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopNew As System.Windows.Forms.Label
    Friend WithEvents lblStop As System.Windows.Forms.Label
    Friend WithEvents lblRecord As System.Windows.Forms.Label
    Friend WithEvents lblRecordStandby As System.Windows.Forms.Label
    Friend WithEvents lblPlayback As System.Windows.Forms.Label

#Region "Member Variables"
    ''' <summary>
    ''' Notice text for options gated on firmware version; the two strings differ only in the
    ''' minimum version they name.
    ''' </summary>
    Private Const FIRMWARE190 As String = "This option only available for DPM3 devices with a firmware version of 1.90 or higher."
    Private Const FIRMWARE390 As String = "This option only available for DPM3 devices with a firmware version of 3.90 or higher."
    ''' <summary>
    ''' These flags, like is8000Series, start as False, the Visual Basic default for Boolean fields,
    ''' until code sets them.
    ''' </summary>
    Private isReady As Boolean
    Private isDisconnected As Boolean
    ''' <summary>
    ''' Interfaces from DPMCONTROLLib start as Nothing, so calling a member on one before it is
    ''' assigned raises a NullReferenceException.
    ''' </summary>
    Private dpmDevice As DPMCONTROLLib.IDPMDevice
    Private dpmSettings As DPMCONTROLLib.IDPMDeviceSettings
    Private dpmCapabilities As DPMCONTROLLib.IDPMDeviceCapabilities
    Private is8000Series As Boolean
#End Region

End Class
