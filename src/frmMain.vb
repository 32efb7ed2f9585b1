' Holds the designer-declared controls for a card payment panel and the private state the form
' keeps between events. The controls cover the amount, the card number, name and expiry, a
' card-type picture, an error label, and a Timer. The form inherits qCheck.cBaseForm, and Dispose
' frees the designer's component container before the base form disposes itself.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits qCheck.cBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose still runs if freeing the components throws.
        Try
            ' The container is freed only on an explicit dispose and only if it was created;
            ' otherwise only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelAm10 As System.Windows.Forms.Label
    Friend WithEvents lblAmStep3 As System.Windows.Forms.Label
    Friend WithEvents pnlAmAmountStep2 As System.Windows.Forms.Panel
    Friend WithEvents numAmAmount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAmStep2 As System.Windows.Forms.Label
    Friend WithEvents pnlAmPayInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlAmCardInfo As System.Windows.Forms.Panel
    Friend WithEvents lblAmError As System.Windows.Forms.Label
    ''' <summary>
    ''' The expiry month and year fields are declared as TextBox, so their values are read from Text
    ''' as free-typed strings.
    ''' </summary>
    Friend WithEvents cboAmCcnExpYear As System.Windows.Forms.TextBox
    Friend WithEvents cboAmCcnExpMonth As System.Windows.Forms.TextBox
    Friend WithEvents picCashRegisterCCType As System.Windows.Forms.PictureBox
    Friend WithEvents lblAmCcnType As System.Windows.Forms.Label
    Friend WithEvents txtAmCardLastName As System.Windows.Forms.TextBox
    Friend WithEvents LabelAm22 As System.Windows.Forms.Label
    Friend WithEvents txtAmCardFirstName As System.Windows.Forms.TextBox
    Friend WithEvents LabelAm23 As System.Windows.Forms.Label
    Friend WithEvents LabelAm21 As System.Windows.Forms.Label
    Friend WithEvents LabelAm20 As System.Windows.Forms.Label
    Friend WithEvents LabelAm19 As System.Windows.Forms.Label
    Friend WithEvents txtAmCCN As System.Windows.Forms.TextBox
    Friend WithEvents lblAmCCN As System.Windows.Forms.Label
    Friend WithEvents lblAmStep1 As System.Windows.Forms.Label
    Friend WithEvents tmrTurnOffScanning As System.Windows.Forms.Timer

#Region "Properties"

#Region "Private Variables"

    ''' <summary>
    ''' This is False until some code sets it.
    ''' </summary>
    Private allowAdditionalValidation As Boolean

    'Module Level Variables

    Private mScannerString As String
    Private mScannerTrackCount As Integer    'Used for magellan license driver scanning.

    ''' <summary>
    ''' This holds Nothing until a row is assigned, so it needs a check before its columns are read.
    ''' </summary>
    Private mCurrentBidder As DataRow

#End Region

#End Region

End Class
