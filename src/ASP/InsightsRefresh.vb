''' <summary>
''' The Refresh button the Insights pages' compiled classes build but whose builder is written nowhere:
''' as the markup of CreditRisk and CrossSell shows it, a button wired to btnShow_Click.
''' </summary>
Namespace Global.ASP
    Partial Public Class paymentbehaviour_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "rp-btn secondary"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class

    Partial Public Class salesmanefficiency_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "rp-btn secondary"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class

    Partial Public Class creditrisk_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh Data"
            ctrl.CssClass = "rp-btn orange"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class

    Partial Public Class partygrowth_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "rp-btn secondary"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class

    Partial Public Class crosssell_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "rp-btn secondary"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class
End Namespace
