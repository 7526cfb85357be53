<%@ WebService Class="Stubs.Service1" %>
