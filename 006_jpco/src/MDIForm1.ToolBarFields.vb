' Holds the form's toolbar buttons and five map menu items as public WithEvents fields of the
' partial MDIForm1 class, which inherits SuperLinks.
Partial Public Class MDIForm1
    Inherits SuperLinks

    ''' <summary>
    ''' Because these fields are declared WithEvents, any method of this class can handle the
    ''' controls' events through a Handles clause; each field stays Nothing until assigned.
    ''' </summary>
    Public WithEvents zoomUp As System.Windows.Forms.Button
    Public WithEvents zoomDown As System.Windows.Forms.Button
    Public WithEvents undo As System.Windows.Forms.Button
    Public WithEvents redo As System.Windows.Forms.Button
    Public WithEvents copyParts As System.Windows.Forms.Button
    Public WithEvents cutParts As System.Windows.Forms.Button
    Public WithEvents pasteParts As System.Windows.Forms.Button
    Public WithEvents insPic As System.Windows.Forms.Button
    Public WithEvents insMap As System.Windows.Forms.Button
    Public WithEvents selMap_11 As System.Windows.Forms.Button
    Public WithEvents selBase1_6 As System.Windows.Forms.Button
    ''' <summary>
    ''' These fields are Public, so code outside the form can reach and change these menu items
    ''' directly.
    ''' </summary>
    Public WithEvents mnuMapW0 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW1 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW3 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW4 As System.Windows.Forms.MenuItem

End Class
