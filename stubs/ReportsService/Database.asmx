<%@ WebService Language="VB" Class="ReportsService.Database" %>
