<%@ Page Theme="OrangeTheme" %>
<html><head runat="server"></head></html>
