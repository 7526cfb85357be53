<%@ WebService Class="Stubs.DailyInfo" %>
