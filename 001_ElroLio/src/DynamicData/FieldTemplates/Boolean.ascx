<%@ Control Language="C#" Inherits="ElroLio.BooleanField" %><asp:CheckBox ID="CheckBox1" runat="server" Enabled="false" />
