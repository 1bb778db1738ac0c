Partial Public Class FrmVentas


End Class
