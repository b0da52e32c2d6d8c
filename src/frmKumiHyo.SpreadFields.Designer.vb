Partial Class frmKumiHyo
    Inherits System.Windows.Forms.Form

    Friend WithEvents ssKumi_5 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_5_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssKumi_4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssTitle_4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssTitle_4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssKumi_3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssTitle_3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssTitle_3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssKumi_2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssTitle_2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssTitle_2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssKumi_1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssTitle_1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssTitle_1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrLst As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrLst_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssKumi_0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssKumi_0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_5 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrCntKumi_5_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrCntKumi_4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrCntKumi_3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ssErrCntKumi_2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ssErrCntKumi_1 As FarPoint.Win.Spread.FpSpread

End Class
