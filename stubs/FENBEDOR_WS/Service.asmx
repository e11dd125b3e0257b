<%@ WebService Language="VB" Class="FENBEDOR_WS.Service, FENBEDOR_WS" %>
