<%@ WebService Class="Stubs.Morpher" %>
