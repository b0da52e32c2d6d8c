Partial Class frmSetai
	Inherits System.Windows.Forms.Form

	Friend WithEvents ssErrLst As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrLst_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_5 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSetai_5_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_4 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSetai_4_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_3 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSetai_3_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSetai_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntSetai_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntSetai_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntSetai_0 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_0_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_0_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSetai_0 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_5 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_5_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntSetai_4 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_4_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssErrCntSetai_3 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssErrCntSetai_3_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_5 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_5_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_4 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_4_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_3 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_3_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_2 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_2_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_1_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents ssSeqSetai_0 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ssSeqSetai_0_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
