<%@ WebService Class="Stubs.GlobalWeather" %>
