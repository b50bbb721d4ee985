' Declares part of a designer-generated search form: the Dispose override and the control fields
' for the 免税区分 and 発注タイプ conditions, each with F and T controls, plus private state fields and the
' public mudt抽出条件 field.
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports cls共通処理
Imports System.IO.Path
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit Dispose path (disposing True) and only if
        ' the container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, after the components.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbo免税区分F As System.Windows.Forms.ComboBox
    Friend WithEvents lbl免税区分F As System.Windows.Forms.Label
    Friend WithEvents lbl免税区分T As System.Windows.Forms.Label
    Friend WithEvents lbl免税区分から As System.Windows.Forms.Label
    Friend WithEvents txt免税区分T As NnsTextBox.NnsTextBox
    Friend WithEvents txt免税区分F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl免税区分 As System.Windows.Forms.Label
    ''' <summary>
    ''' 発注タイプ has both F and T combo boxes, while 免税区分 declares only an F combo box.
    ''' </summary>
    Friend WithEvents cbo発注タイプT As System.Windows.Forms.ComboBox
    Friend WithEvents cbo発注タイプF As System.Windows.Forms.ComboBox
    Friend WithEvents lbl発注タイプF As System.Windows.Forms.Label
    Friend WithEvents lbl発注タイプT As System.Windows.Forms.Label
    Friend WithEvents lbl発注タイプから As System.Windows.Forms.Label
    Friend WithEvents txt発注タイプT As NnsTextBox.NnsTextBox
    Friend WithEvents txt発注タイプF As NnsTextBox.NnsTextBox
    Friend WithEvents lbl発注タイプ As System.Windows.Forms.Label

    Private mblnDBOpen As Boolean
    Private mstrXml画面定義_File As String

    Private mTxtBox As NnsTextBox.NnsTextBox
    Private mstrCommand As String

    ''' <summary>
    ''' Public, so code outside the form can read or set this 抽出条件 value.
    ''' </summary>
    Public mudt抽出条件 As 抽出条件
End Class
