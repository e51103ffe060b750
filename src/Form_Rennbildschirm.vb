' Declares the fields of a Windows Forms form, part of a partial class: a label, a button, a
' timer, three string fields and seventeen Boolean flags, with no logic in this part.
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System
Imports System.ComponentModel

Imports System.Speech
Imports System.Speech.Synthesis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class form_Rennbildschirm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Frühstart As Label

    Friend WithEvents btn_einfahren_starten As Button
    ''' <summary>
    ''' WithEvents lets methods bind to this timer's events with Handles clauses.
    ''' </summary>
    Friend WithEvents tmr_einfahrtimer As Timer

    ''' <summary>
    ''' String fields start as Nothing until assigned.
    ''' </summary>
    Dim zwischenspeicher_uhr As String
    Dim zwischenspeicher_uhr2 As String
    Dim zwischenspeicher_rennart As String
    ''' <summary>
    ''' Each Boolean flag starts as False for every new form instance.
    ''' </summary>
    Dim min5 As Boolean
    Dim min2 As Boolean
    Dim min1 As Boolean
    Dim sec50 As Boolean
    Dim sec40 As Boolean
    Dim sec30 As Boolean
    Dim sec20 As Boolean
    Dim sec10 As Boolean
    Dim sec9 As Boolean
    Dim sec8 As Boolean
    Dim sec7 As Boolean
    Dim sec6 As Boolean
    Dim sec5 As Boolean
    Dim sec4 As Boolean
    Dim sec3 As Boolean
    Dim sec2 As Boolean
    Dim sec1 As Boolean
End Class
