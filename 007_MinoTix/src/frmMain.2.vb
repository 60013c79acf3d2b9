Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run after MyBase.New and before the rest of New, so this form is built
    ''' before InitializeComponent runs on this one.
    ''' </summary>
    Private formAdvanced As New frmAdvanced

    ''' <summary>
    ''' VB gives the upper bound, not the count, so this holds 12 values (0 to 11), all starting at
    ''' 0.
    ''' </summary>
    Dim dbGain(11) As Single
    ''' <summary>
    ''' With an initializer, the bound 11 must match exactly 12 listed values. Adding or removing
    ''' one without changing the bound will not compile.
    ''' </summary>
    Dim tmFreq() As Single = New Single(11) {31, 62, 125, 250, 500, 1000, 2000, 4000, 6000, 9000, 12000, 16000}

    Public Tasks As ArrayList = New ArrayList

    ''' <summary>
    ''' Controls declared below stay Nothing until InitializeComponent assigns them, so nothing may
    ''' touch them before that call.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Managed members are released only when disposing is True. On the finalizer path they are
    ''' left alone and only the base class cleans up.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the Dispose call when the designer created no components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
