Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports ClosedXML
Imports System.Windows.Forms.DataGridView
Partial Public Class PatientForm
	Inherits System.Windows.Forms.Form

	'ประกาศ
	'ประกาศ
	'Main Insurance
	'HmainZone and HmainProvinceName
	' Referring provider

	' Receving provider


End Class
