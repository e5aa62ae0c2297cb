<%@ WebService Language="VB" Class="ZalsaTor.Service" %>
