' Partial form class that declares the form's labels, custom text and combo boxes, delete button
' and grid column fields, along with two string codes and two object fields. Dispose first
' releases the components container when called for managed cleanup, then always hands off to the
' base form.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSurvey
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components container throws.
        Try
            ' When disposing is False (the finalizer path), managed objects are left alone;
            ' components is Nothing until something has been placed in the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call disposes the form's child controls and releases its window handle, so
            ' it must run on both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in this partial class attach to these controls'
    ''' events, and Friend scope makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents lblSeceder As System.Windows.Forms.Label
    Friend WithEvents lblSubscriber As System.Windows.Forms.Label
    Friend WithEvents lblStandardIncomeApplication As System.Windows.Forms.Label
    Friend WithEvents lblCareInsurance As System.Windows.Forms.Label
    Friend WithEvents lblAssuredDivision As System.Windows.Forms.Label
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents lblPrefectureNo As System.Windows.Forms.Label
    Friend WithEvents lblApplicationDivision As System.Windows.Forms.Label
    Friend WithEvents txtBusinessAssuredCount As clsMyTextBox
    Friend WithEvents cmbSeceder As clsMyComboBox
    Friend WithEvents cmbSubscriber As clsMyComboBox
    Friend WithEvents cmbStandardIncomeApplication As clsMyComboBox
    Friend WithEvents cmbCareInsuranceException As clsMyComboBox
    Friend WithEvents cmbCareInsurance As clsMyComboBox
    Friend WithEvents cmbQualifyingAge As clsMyComboBox
    Friend WithEvents cmbAssuredDivision As clsMyComboBox
    Friend WithEvents cmbBirthDate_Era As clsMyComboBox
    Friend WithEvents cmbSex As clsMyComboBox
    Friend WithEvents lblAssured As System.Windows.Forms.Label
    Friend WithEvents lblBusinessInstitution As System.Windows.Forms.Label
    Friend WithEvents cmbPrefectureNo As clsMyComboBox
    Friend WithEvents cmbBusinessNumber As clsMyComboBox
    Friend WithEvents cmbApplicationDivision As clsMyComboBox
    Friend WithEvents txtInsuranceCard_Number As clsMyTextBox
    Friend WithEvents txtInsuranceCard_Code As clsMyTextBox
    Friend WithEvents lblInsuranceCard As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents colMark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrorTarget As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Delete is a button column, so its clicks come through the owning grid's CellContentClick
    ''' event rather than a Click event of its own.
    ''' </summary>
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ナンバー As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Combo box columns only accept values that exist in their item lists or data source, so a
    ''' cell value missing from that list causes a DataError on the grid.
    ''' </summary>
    Friend WithEvents 性別 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 生年月_元号 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 生年月_年 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 生年月_年_ラベル As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 生年月_月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 生年月_月_ラベル As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 生年月 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 続柄 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 扶養開始時期 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 介護保険 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 介護保険_適用除外 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents 編集情報 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbPart As clsMyComboBox
    Friend WithEvents lblPart As System.Windows.Forms.Label

    ''' <summary>
    ''' These codes are strings, so any check against them has to compare text, for example "1", not
    ''' the integer 1.
    ''' </summary>
    Private Const conCareInsurance_Correspond   As String = "1"
    Private Const conCareInsurance_Exclusion    As String = "2"

    ''' <summary>
    ''' Both fields start as Nothing, so any member that reads them needs them assigned first.
    ''' </summary>
    Private m_objErrTable As clsErrTable
    Private m_objSurveyData As clsSurveyData
End Class
