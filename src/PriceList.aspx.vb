''' <summary>Frames the vendor's price list inside the site master.</summary>
Public Class PriceList
    Inherits System.Web.UI.Page
End Class
