' Fills the form's fault-text table, where an entry's position is the fault number and its value
' is the text for that fault. Most entries are fixed, but four depend on MZ_Version, which is read
' only once, so it must be set before this runs.
Partial Public Class ConnectionForm

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Writes entries 0 through 27 in place; entries 5 and 6 get the same text, so two fault
    ''' numbers show identically.
    ''' </summary>
    Public Sub FillTabOfPossibleFaults()
        TabOfPossibleFaults(0) = "Sfty opnd in travl"
        TabOfPossibleFaults(1) = "Lock opnd in travl"
        TabOfPossibleFaults(2) = "Fail to lock cam"
        TabOfPossibleFaults(3) = "EOS-UP Fault"
        TabOfPossibleFaults(4) = "EOS-DN Fault"
        TabOfPossibleFaults(5) = "Shaft Info Fault"
        TabOfPossibleFaults(6) = "Shaft Info Fault"
        TabOfPossibleFaults(7) = "No EOS Info"
        TabOfPossibleFaults(8) = "Emergency Stop"
        TabOfPossibleFaults(9) = "Car is jammed"
        TabOfPossibleFaults(10) = "Door is obstructed"
        TabOfPossibleFaults(12) = "Door clsd,not sfty"
        TabOfPossibleFaults(13) = "Fail to close door"
        TabOfPossibleFaults(15) = "Contactors jammed"
        TabOfPossibleFaults(16) = "Motor overheating"
        TabOfPossibleFaults(18) = "External err.(VVVF)"

        ' If MZ_Version equals neither constant, entries 11, 14, 17 and 19 keep whatever they held
        ' before the call.
        If MZ_Version = MZ_Version_IST Then
            TabOfPossibleFaults(11) = "C Door opnd in travl"
            TabOfPossibleFaults(14) = "Replace board damaged"
            TabOfPossibleFaults(17) = "Limit Switch Flt"
            TabOfPossibleFaults(19) = "Power failure"
        ElseIf MZ_Version = MZ_Version_Standard Then
            TabOfPossibleFaults(11) = "Fail to open door"
            TabOfPossibleFaults(14) = "Operat. days exprd"
            TabOfPossibleFaults(17) = "Limit Sw. Up Flt"
            TabOfPossibleFaults(19) = "Wrong dir. moving"
        End If

        ' Entries 20 through 27 are written the same way for every version.
        TabOfPossibleFaults(20) = "No MCI CANx2 Data"
        TabOfPossibleFaults(21) = "No Data from CANBUS"
        TabOfPossibleFaults(22) = "Limit switch Dn fault"
        TabOfPossibleFaults(23) = "Safety Gear fault"
        TabOfPossibleFaults(24) = "Contactors opened in travel"
        TabOfPossibleFaults(25) = "Car Door opened in travel "
        TabOfPossibleFaults(26) = "Hall Door opened in travel"
        TabOfPossibleFaults(27) = "Fail to close contactors"
    End Sub

End Class
