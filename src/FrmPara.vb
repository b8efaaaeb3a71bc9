Public Class FrmPara
    'Le bouton OK (DialogResult.OK) ferme la boîte ; FrmMain relit les valeurs à chaque relève.
End Class
