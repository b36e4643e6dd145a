Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so handlers in this class can attach to them with Handles
    ''' clauses. Renaming a control here means renaming it in those clauses too.
    ''' </summary>
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnResume As System.Windows.Forms.Button
    Friend WithEvents boxDisplay As System.Windows.Forms.GroupBox

    Private SetupChanged As Boolean
    Private InitializingDisplay As Boolean = True   'Until InitializeDisplay has run: the designer sets the time pickers

    ''' <summary>
    ''' InitializeComponent must run before the world time lists are touched, because it creates the
    ''' combo boxes that are filled below.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cboWorldTime1.Items.Clear()
        cboWorldTime2.Items.Clear()
        cboWorldTime3.Items.Clear()

        Dim Count As Integer

        ' TimeZoneData must be assigned before this form is created, since UBound raises an error
        ' on Nothing. An empty array gives an upper bound of -1, so the loop does not run and the
        ' three lists stay empty.
        For Count = 0 To UBound(TimeZoneData)
            ' The lists were cleared above and are filled in array order, so item i in each list
            ' is TimeZoneData(i). A list's SelectedIndex can therefore serve directly as a
            ' TimeZoneData index, and the same index means the same zone in all three lists. For
            ' example, index 4 in cboWorldTime2 is TimeZoneData(4).
            cboWorldTime1.Items.Add(TimeZoneData(Count).Description)
            cboWorldTime2.Items.Add(TimeZoneData(Count).Description)
            cboWorldTime3.Items.Add(TimeZoneData(Count).Description)
        Next

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when this is reached
        ' from the finalizer with disposing False.
        If disposing Then
            ' Guarded because components stays Nothing unless the designer code creates a
            ' container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the flag is, so the form's own resources are released in
        ' both cases.
        MyBase.Dispose(disposing)
    End Sub
End Class
