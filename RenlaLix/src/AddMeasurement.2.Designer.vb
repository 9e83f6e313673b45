Partial Class AddMeasurement
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtMethodsAverage As System.Windows.Forms.TextBox
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents cmdDocuments As System.Windows.Forms.Button
    Friend WithEvents btnFoodLog As System.Windows.Forms.Button
    Friend WithEvents btnActLog As System.Windows.Forms.Button
End Class
