' Declares the state of a COM-visible user control: five numeric up-down inputs, an UltraGrid, a
' data source, a few flags and two width constants.
#Region "Imports"
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource
Imports ADPChangers.PipeConfPanel
#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.Runtime.InteropServices.ProgId("ADPChangers38_0.PipeConf")>
Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase

#Region "Global Variable Declarations"
    Private m_controlcontext As Object

    Dim blSized As Boolean
    Dim pipesub As Object
    Dim warned As Boolean
    Dim pipesub_str As String
    Dim Utils As DynamicsShared.VBUtils_class
    Const colwidth As Int16 = 1200
    Const idxwidth As Int16 = 400
    ''' <summary>
    ''' Created by its initializer whenever a control instance is constructed.
    ''' </summary>
    Private ultraDataSourcegrdQr As New UltraDataSource

#End Region

#Region "Form Declarations"
    ''' <summary>
    ''' Container that disposes the components added to it when it is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-clause
    ''' event handlers to that control.
    ''' </summary>
    Friend WithEvents cbobtee As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbostee As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboelbow As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbobvalve As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbogvalve As System.Windows.Forms.NumericUpDown
    Friend WithEvents grdQr As Infragistics.Win.UltraWinGrid.UltraGrid
#End Region


End Class
