''' <summary>
''' The Refresh button the Insights pages' compiled classes build but whose builder is written nowhere:
''' as the markup of CreditRisk, CrossSell and FollowUpToday shows it, a button wired to btnShow_Click
''' (StockAgeing's markup: a hidden one wired to Filter_Changed).
''' </summary>
Namespace Global.ASP
    ''' <summary>
    ''' Each Insights page's __BuildControlbtnRefresh delegates here, so the nine buttons differ
    ''' only in text, class and click handler.
    ''' </summary>
    Friend Module InsightsRefresh
        ''' <summary>The button, with its text and CSS class (none: hidden), its click going to the handler.</summary>
        Friend Function RefreshButton(page As Page, text As String, cssClass As String, click As EventHandler) As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = page
            ' The skin is applied before ID, Text and class are set, so these explicit values win
            ' over any the page's style sheet theme gives.
            ctrl.ApplyStyleSheetSkin(page)
            ' The fixed ID matches the btnRefresh field each page assigns, and every page calls
            ' this builder once, so the ID stays unique within the page.
            ctrl.ID = "btnRefresh"
            ctrl.Text = text
            ' Only Nothing hides the button: it still renders and can post back but is not seen,
            ' while an empty string would just set an empty CssClass.
            If cssClass Is Nothing Then ctrl.Style("display") = "none" Else ctrl.CssClass = cssClass
            ' The page's handler runs when a postback names this button.
            AddHandler ctrl.Click, click
            Return ctrl
        End Function
    End Module

    Partial Public Class paymentbehaviour_aspx
        Private Function __BuildControlbtnRefresh() As Button
            ' The field is assigned before returning so the page's other code reaches the same
            ' control the builder hands back.
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class salesmanefficiency_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class creditrisk_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh Data", "rp-btn orange", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class partygrowth_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class crosssell_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class abcanalysis_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class stockageing_aspx
        Private Function __BuildControlbtnRefresh() As Button
            ' StockAgeing passes no text and Nothing as the class, so its button is hidden and a
            ' click runs Filter_Changed rather than btnShow_Click.
            btnRefresh = RefreshButton(Me, "", Nothing, AddressOf Filter_Changed)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class callconversion_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn secondary", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class

    Partial Public Class followuptoday_aspx
        Private Function __BuildControlbtnRefresh() As Button
            btnRefresh = RefreshButton(Me, "Refresh", "rp-btn green", AddressOf btnShow_Click)
            Return btnRefresh
        End Function
    End Class
End Namespace
