' Declares the controls of the Windows Forms form FormulirI1 as Friend WithEvents fields, plus one
' public property that carries an IndukSpt object. The class is Partial and marked
' DesignerGenerated, so these declarations join any other Partial FormulirI1 declarations into one
' Form type that shares these fields. Most entries are labels and table layout panels; the inputs
' have A-numbered names between A38 and A91, with gaps, and are TextBox, CheckBox, RadioButton or
' MaskedTextBox controls. Option Explicit On makes use of an undeclared variable an error.
Option Explicit On

Imports System.Windows.Forms

Imports DataTemplate.PPh42

Namespace PPh42
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Container for non-visual components; nothing here creates it, so it stays Nothing until some
    ''' code assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents lets
    ''' methods attach to its events through Handles clauses, and assigning a new control to such a
    ''' field detaches those handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel28 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel29 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' The A-numbered inputs are declared out of numeric order (A40, A41, A38, A42, A39 here), so
    ''' locate a field by its name rather than by its place in this list.
    ''' </summary>
    Friend WithEvents A40 As System.Windows.Forms.TextBox
    Friend WithEvents A41 As System.Windows.Forms.TextBox
    Friend WithEvents A38 As System.Windows.Forms.TextBox
    Friend WithEvents A42 As System.Windows.Forms.TextBox
    Friend WithEvents A39 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents A52 As System.Windows.Forms.TextBox
    Friend WithEvents A53 As System.Windows.Forms.TextBox
    Friend WithEvents A54 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel30 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents A64 As System.Windows.Forms.TextBox
    Friend WithEvents A56 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents A55 As System.Windows.Forms.TextBox
    Friend WithEvents A59 As System.Windows.Forms.TextBox
    Friend WithEvents A57 As System.Windows.Forms.TextBox
    Friend WithEvents A65 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel35 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel39 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel38 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents A58 As System.Windows.Forms.TextBox
    Friend WithEvents A69 As System.Windows.Forms.TextBox
    Friend WithEvents A61 As System.Windows.Forms.TextBox
    Friend WithEvents A67 As System.Windows.Forms.TextBox
    Friend WithEvents A63 As System.Windows.Forms.TextBox
    Friend WithEvents A68 As System.Windows.Forms.TextBox
    Friend WithEvents A60 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel31 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents A66 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel36 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents A62 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents A71 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A72, A74, A75 and A77 are CheckBoxes, while A73 and A76 among them are TextBoxes, so code
    ''' that walks these fields by number must read Checked from the former and Text from the
    ''' latter.
    ''' </summary>
    Friend WithEvents A72 As System.Windows.Forms.CheckBox
    Friend WithEvents A74 As System.Windows.Forms.CheckBox
    Friend WithEvents A73 As System.Windows.Forms.TextBox
    Friend WithEvents A76 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents A77 As System.Windows.Forms.CheckBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents A70 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel32 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents A75 As System.Windows.Forms.CheckBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label114 As System.Windows.Forms.Label
    ''' <summary>
    ''' A91 and A90 are MaskedTextBox controls, whose accepted input is limited by their Mask
    ''' property, unlike the plain TextBox fields around them.
    ''' </summary>
    Friend WithEvents A91 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents A90 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents A89 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A88 and A87 are RadioButtons; with AutoCheck on, checking one clears the other RadioButtons
    ''' in the same parent container, so which buttons exclude each other depends on the container
    ''' each one is added to.
    ''' </summary>
    Friend WithEvents A88 As System.Windows.Forms.RadioButton
    Friend WithEvents A87 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
#End Region

#Region "Object"
    ''' <summary>
    ''' Auto-implemented property with a hidden backing field; it is Nothing until a caller sets it,
    ''' so any code that reads TplIdk before assignment must allow for Nothing.
    ''' </summary>
    Public Property TplIdk() As IndukSpt

#End Region

End Class
End Namespace
