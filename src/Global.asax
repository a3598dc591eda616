<%@ Application Language="vb" Codebehind="Global.asax.vb" Inherits="Travelling_Alone.Global_asax" %>
