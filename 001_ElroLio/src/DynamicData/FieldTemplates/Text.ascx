<%@ Control Language="C#" Inherits="ElroLio.TextField" %><asp:Literal ID="Literal1" runat="server" Mode="Encode" />
