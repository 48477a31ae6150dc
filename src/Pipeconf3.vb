' Declares the state of a partial user control class built on DynamicsShared.UserControlBase: five
' NumericUpDown spin boxes, a public change event, a held context object, Boolean flags and two
' Short width constants. No methods appear here, so these fields are shared with the class's other
' partial declarations.
#Region "Imports statements"


Imports AspenCustomModelerLibrary
Imports System.ComponentModel
Imports System.Runtime.InteropServices


#End Region

#Region "Type Library data block"

#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), ProgId("ADPChangers38_0.PipeConf3")> _
Partial Public Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class attach to these spin
    ''' boxes' events.
    ''' </summary>
    Friend WithEvents cbobtee As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbostee As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboelbow As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbobvalve As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbogvalve As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Callers subscribe through the ControlContextChangeEventHandler delegate signature.
    ''' </summary>
    Public Event ControlContextChange As ControlContextChangeEventHandler
    Private m_controlcontext As Object
    Dim blSized As Boolean
#Region "Global variables"
    Dim pipesub As Object
    Dim pipesub_str As String
    Dim warned As Boolean
    Dim bInitForm As Boolean

#End Region

#Region "Param variables"
    Dim Utils As DynamicsShared.VBUtils_class
    Const colwidth As Short = 1200
    Const idxwidth As Short = 400

#End Region

End Class
