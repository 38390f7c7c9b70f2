' Stands in for VB-Report's .xls report control VBReport.XlsReportCtrl.XlsReportCtrl and its enums (every
' value name the callers write; several names for one setting share a value). The work is done by
' VBReport.ReportCtrlBase (ReportCtrl.vb) through NPOI.
Namespace VBReport.XlsReportCtrl

    Public Class XlsReportCtrl
        Inherits VBReport.ReportCtrlBase(Of xlCtrlMode, xlViewZoom, xlOrientation, xlPageCenter)
    End Class

    Public Enum xlCtrlMode
        None = 0
        Off = 0
        emCMOff = 0
        ctrlHidden = 0
        xlNormal = 1
        xlAuto = 1
        xlModeView = 2
        xlModeEvent = 3
        xlDesign = 4
        xlDebug = 5
        xlCtrlPrint = 6
        xlCtrlUnPrint = 7
    End Enum

    Public Enum xlViewZoom
        xlViewDefault = 100
        xlAuto = -1
        vrzAutomatic = -1
        xlFit = -2
        zmFit = -2
        xlViewFitToView = -2
        xlFitOnePage = -2
        emFitOne = -2
        xlPageWidth = -3
        pzPageWidth = -3
        xlFitToWidth = -3
    End Enum

    Public Enum xlOrientation
        xlPortrait = 1
        Portrait = 1
        or_Portrait = 1
        xlLandscape = 2
        emLandscape = 2
    End Enum

    ''' <summary>Bit 1 centres horizontally, bit 2 vertically; xlCenterRight starts on the right page.</summary>
    Public Enum xlPageCenter
        Horizontal = 1
        CenterHorz = 1
        xlCenter = 1
        xlHCenter = 1
        xlCenterAbsolute = 3
        xlCenterRight = 4
    End Enum

End Namespace
