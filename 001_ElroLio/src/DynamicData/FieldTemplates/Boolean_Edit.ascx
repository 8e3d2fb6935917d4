<%@ Control Language="C#" Inherits="ElroLio.BooleanEditField" %><asp:CheckBox ID="CheckBox1" runat="server" />
