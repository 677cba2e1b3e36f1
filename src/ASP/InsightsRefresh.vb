''' <summary>
''' The Refresh button the Insights pages' compiled classes build but whose builder is written nowhere:
''' as the markup of CreditRisk, CrossSell and FollowUpToday shows it, a button wired to btnShow_Click
''' (StockAgeing's markup: a hidden one wired to Filter_Changed).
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
    Partial Public Class abcanalysis_aspx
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

    Partial Public Class stockageing_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = ""
            ctrl.Style("display") = "none"
            AddHandler ctrl.Click, AddressOf Filter_Changed
            Return ctrl
        End Function
    End Class

    Partial Public Class callconversion_aspx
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

    Partial Public Class followuptoday_aspx
        Private Function __BuildControlbtnRefresh() As Button
            Dim ctrl As New Button()
            btnRefresh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRefresh"
            ctrl.Text = "Refresh"
            ctrl.CssClass = "rp-btn green"
            AddHandler ctrl.Click, AddressOf btnShow_Click
            Return ctrl
        End Function
    End Class
End Namespace
