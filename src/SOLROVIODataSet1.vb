Partial Class SOLROVIODataSet1
    Partial Class FeaturesDataTable

    End Class

End Class
