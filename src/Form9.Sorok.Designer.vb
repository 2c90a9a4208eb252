Partial Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents BSlotLabel1 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel2 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel4 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel3 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel8 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel7 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel6 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel5 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel16 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel15 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel14 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel13 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel12 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel11 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel10 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel9 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel25 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel24 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel23 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel22 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel21 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel20 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel19 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel18 As System.Windows.Forms.Label
    Friend WithEvents BSlotLabel17 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JSlotLabel25 As System.Windows.Forms.Label
    Friend WithEvents JSlotLabel24 As System.Windows.Forms.Label
    Friend WithEvents JSlotLabel23 As System.Windows.Forms.Label
    Friend WithEvents JSlotLabel22 As System.Windows.Forms.Label
    Friend WithEvents JSlotLabel21 As System.Windows.Forms.Label
    Friend WithEvents JSlotLabel20 As System.Windows.Forms.Label

End Class
