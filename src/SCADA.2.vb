Imports System.IO.Ports

Partial Public Class SCADA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    'Object declaration
    Dim i As Integer = 7 'Number of floors
    Dim j As Integer = 16 'Number of boxes in the ground floor
    Dim k As Integer = 3 'Number of boxes in the normal floor
    Dim l As Integer = 10 'Number of rows in data messages
    Public refreshMyGroupBoxes = False
    Dim doorStatus = 0
    Dim doorT = 0
    Dim lampOnOff = False
    Dim pushBtn = False
    Dim closeDoor = False
    Dim openDoor = False
    Dim reservationKey = False
    Dim emergencyStop = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and may
            ' be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
