Partial Class SCADA
    Inherits System.Windows.Forms.Form

    Friend WithEvents DoorReservation4 As System.Windows.Forms.Label
    Friend WithEvents Cam4 As System.Windows.Forms.Label
    Friend WithEvents Position4 As System.Windows.Forms.Label
    Friend WithEvents Speed4 As System.Windows.Forms.Label
    Friend WithEvents StatusDoor4 As System.Windows.Forms.Label
    Friend WithEvents LampLift4 As System.Windows.Forms.Label
    Friend WithEvents PanelCar4 As System.Windows.Forms.Panel
    Friend WithEvents Homing4 As System.Windows.Forms.Label
    Friend WithEvents ReservationButton4 As System.Windows.Forms.Label
    Friend WithEvents C4Call24 As System.Windows.Forms.Label
    Friend WithEvents C4Call25 As System.Windows.Forms.Label
    Friend WithEvents C4Call26 As System.Windows.Forms.Label
    Friend WithEvents C4Call27 As System.Windows.Forms.Label
    Friend WithEvents C4Call28 As System.Windows.Forms.Label
    Friend WithEvents C4Call29 As System.Windows.Forms.Label
    Friend WithEvents C4Call30 As System.Windows.Forms.Label
    Friend WithEvents C4Call31 As System.Windows.Forms.Label
    Friend WithEvents C4Call16 As System.Windows.Forms.Label
    Friend WithEvents C4Call17 As System.Windows.Forms.Label
    Friend WithEvents C4Call18 As System.Windows.Forms.Label
    Friend WithEvents C4Call19 As System.Windows.Forms.Label
    Friend WithEvents C4Call20 As System.Windows.Forms.Label
    Friend WithEvents C4Call21 As System.Windows.Forms.Label
    Friend WithEvents C4Call22 As System.Windows.Forms.Label
    Friend WithEvents C4Call23 As System.Windows.Forms.Label
    Friend WithEvents C4Call8 As System.Windows.Forms.Label
    Friend WithEvents C4Call9 As System.Windows.Forms.Label
    Friend WithEvents C4Call10 As System.Windows.Forms.Label
    Friend WithEvents C4Call11 As System.Windows.Forms.Label
    Friend WithEvents C4Call12 As System.Windows.Forms.Label
    Friend WithEvents C4Call13 As System.Windows.Forms.Label
    Friend WithEvents C4Call14 As System.Windows.Forms.Label
    Friend WithEvents C4Call15 As System.Windows.Forms.Label
    Friend WithEvents C4Call0 As System.Windows.Forms.Label
    Friend WithEvents C4Call1 As System.Windows.Forms.Label
    Friend WithEvents C4Call2 As System.Windows.Forms.Label
    Friend WithEvents C4Call3 As System.Windows.Forms.Label
    Friend WithEvents C4Call4 As System.Windows.Forms.Label
    Friend WithEvents C4Call5 As System.Windows.Forms.Label
    Friend WithEvents C4Call6 As System.Windows.Forms.Label
    Friend WithEvents C4Call7 As System.Windows.Forms.Label
    Friend WithEvents StatusLift4 As System.Windows.Forms.Label
    Friend WithEvents OOSButton4 As System.Windows.Forms.Label
    Friend WithEvents DoorType4 As System.Windows.Forms.Label
    Friend WithEvents DoorReservation3 As System.Windows.Forms.Label
    Friend WithEvents Cam3 As System.Windows.Forms.Label
    Friend WithEvents Position3 As System.Windows.Forms.Label
    Friend WithEvents Speed3 As System.Windows.Forms.Label
    Friend WithEvents StatusDoor3 As System.Windows.Forms.Label
    Friend WithEvents LampLift3 As System.Windows.Forms.Label
    Friend WithEvents PanelCar3 As System.Windows.Forms.Panel
    Friend WithEvents Homing3 As System.Windows.Forms.Label

End Class
