' The readings that frmMain.mnuChartData_Click hands to frmGraph.
Module Globals
	' Number of readings in m_X and m_Y, and their common count period in seconds.
	Public PLOTPOINTS As Integer
	Public COUNTPERIOD As Integer
	' Reading times and counts. They are never ReDimmed, so they hold as many readings as the
	' chart's five-digit "Number of datapoints" can show.
	Public m_X(99999) As Date
	Public m_Y(99999) As Integer
End Module
