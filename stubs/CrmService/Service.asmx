<%-- Stands in for the CRM's SOAP web service address; the class is in bin/CrmHost.exe. --%>
<%@ WebService Language="VB" Class="CrmService.Service, CrmHost" %>
