' Holds program-wide settings: standard heights for text boxes, labels, combo boxes and numeric
' up-down controls, a group box colour, and flags for monitoring and reference-tab tooltips.
Option Strict On
Imports System

Module modEigenschaften

	Public intSysTextboxHoehe As Integer
	Public intSysLabelHoehe As Integer
	Public intSysComboboxHoehe As Integer
	Public intSysNumericUpDownHoehe As Integer
	Public colSysGroupboxFarbe As System.Drawing.Color
	''' <summary>
	''' Only the cancel and OK monitoring flags start as True; the other fields keep their type
	''' defaults (0, False, Color.Empty) until assigned.
	''' </summary>
	Public bolSysCancelMonitoring As Boolean = True
	Public bolSysOKMonitoring As Boolean = True
	Public bolSysCrossDeleteMonitoring As Boolean
	Public bolSysCrossCancelMonitoring As Boolean
	Public bolSysCrossCloseMonitoring As Boolean
	Public bolSysCrossChangeMonitoring As Boolean
	Public bolSysCrossIncludeMonitoring As Boolean
	Public bolSysRefTabTooltipActive As Boolean
	Public intSysRefTabTooltipAutoPopDelay As Integer


	Public Sub subLesenObjektEigenschaften()

		Dim subName As String
		subName = "Eigenschaften"

	End Sub

End Module
