Partial Class DailyLogDataSet
End Class
