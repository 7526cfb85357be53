<%@ WebService Class="Stubs.ExRates" %>
