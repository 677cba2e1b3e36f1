''' <summary>
''' The old dashboard (~/oldDashboard.aspx): the dashboard's cards, age-wise tables and WhatsApp,
''' without the promise panel, the month figures and the page orientation (portrait ledger).
''' </summary>
Public Class oldDashboard
    Inherits Dashboard
End Class
