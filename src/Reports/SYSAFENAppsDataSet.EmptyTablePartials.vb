Partial Class SYSAFENAppsDataSet
    Partial Class rptTotalSalesDataTable

    End Class

    Partial Class rptSalesByCustomerDataTable

    End Class

    Partial Class rptSalesTicketsContainingDataTable

    End Class

    Partial Class rptSalesByTypeDataTable

    End Class

    Partial Class rptSalesByItemDataTable

    End Class

    Partial Class rptSalesByGroupDataTable

    End Class

    Partial Class rptSalesByCategoryDataTable

    End Class

    Partial Class rptOrdersNeedingDispatchDataTable

    End Class

    Partial Class rptOrderDispatchDocketDataTable
        
    End Class

    Partial Class rptSalesTicketDataTable

    End Class

    Partial Class rptGroupPresentationDataTable

    End Class

    Partial Class rptPrepaymentListDataTable

    End Class

End Class
