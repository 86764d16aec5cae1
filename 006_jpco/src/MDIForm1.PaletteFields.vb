Option Strict Off
Option Explicit On

Imports System.Management

Partial Public Class MDIForm1
	Inherits SuperLinks
    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming one of these fields attach to the
    ''' control it holds. Assigning another control to the field moves those handlers to the new
    ''' control and detaches them from the old one.
    ''' </summary>
    Public WithEvents selTop0_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Like selTop0_1, each field below is Nothing until a button is assigned, so a Handles clause
    ''' naming it has nothing to attach to before then, and reading the field earlier gives Nothing.
    ''' </summary>
    Public WithEvents selTop0_2 As System.Windows.Forms.Button
    Public WithEvents selTop0_3 As System.Windows.Forms.Button
    Public WithEvents selTop0_4 As System.Windows.Forms.Button
    Public WithEvents selTop0_5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Declaring the selBase2 fields from high suffix to low has no effect on event wiring.
    ''' </summary>
    Public WithEvents selBase2_4 As System.Windows.Forms.Button
    Public WithEvents selBase2_3 As System.Windows.Forms.Button
    Public WithEvents selBase2_2 As System.Windows.Forms.Button
    Public WithEvents selBase2_1 As System.Windows.Forms.Button
    Public WithEvents selBase2 As System.Windows.Forms.Button
    Public WithEvents selBase1_5 As System.Windows.Forms.Button
    Public WithEvents selBase1_4 As System.Windows.Forms.Button
    Public WithEvents selBase1_3 As System.Windows.Forms.Button
    Public WithEvents selBase1_1 As System.Windows.Forms.Button
    Public WithEvents selBase1_2 As System.Windows.Forms.Button
    Public WithEvents selBase1 As System.Windows.Forms.Button
    Public WithEvents selBase0 As System.Windows.Forms.Button
    ''' <summary>
    ''' Because these fields are Public, any code holding the form can replace a button, and the
    ''' form's Handles methods then move to the new control.
    ''' </summary>
    Public WithEvents insRoom As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents selBase0_5 As System.Windows.Forms.Button
    Public WithEvents selBase0_6 As System.Windows.Forms.Button
    Public WithEvents selBase0_7 As System.Windows.Forms.Button
    Public WithEvents selBase0_8 As System.Windows.Forms.Button
    Public WithEvents selBase0_4 As System.Windows.Forms.Button
    Public WithEvents selBase0_3 As System.Windows.Forms.Button
    Public WithEvents selBase0_2 As System.Windows.Forms.Button
    Public WithEvents selBase0_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The selMap fields are separate variables, not an array. Code that needs a button by its
    ''' number, 1 through 10, has to name each field explicitly.
    ''' </summary>
    Public WithEvents selMap_3 As System.Windows.Forms.Button
    Public WithEvents selMap_10 As System.Windows.Forms.Button
    Public WithEvents selMap_9 As System.Windows.Forms.Button
    Public WithEvents selMap_8 As System.Windows.Forms.Button
    Public WithEvents selMap_7 As System.Windows.Forms.Button
    Public WithEvents selMap_6 As System.Windows.Forms.Button
    Public WithEvents selMap_5 As System.Windows.Forms.Button
    Public WithEvents selMap_4 As System.Windows.Forms.Button
    Public WithEvents selMap_2 As System.Windows.Forms.Button
    Public WithEvents selMap_1 As System.Windows.Forms.Button
End Class
