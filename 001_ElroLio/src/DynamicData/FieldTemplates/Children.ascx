<%@ Control Language="C#" Inherits="ElroLio.ChildrenField" %><asp:HyperLink ID="HyperLink1" runat="server" />
