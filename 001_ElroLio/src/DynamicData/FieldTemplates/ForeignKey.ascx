<%@ Control Language="C#" Inherits="ElroLio.ForeignKeyField" %><asp:HyperLink ID="HyperLink1" runat="server" />
