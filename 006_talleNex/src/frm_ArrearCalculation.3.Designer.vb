Partial Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

End Class
