Partial Class dsWeatherData

End Class
