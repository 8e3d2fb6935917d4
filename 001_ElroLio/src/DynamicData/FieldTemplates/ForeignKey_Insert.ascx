<%@ Control Language="C#" Inherits="ElroLio.ForeignKeyEditField" %><asp:DropDownList ID="DropDownList1" runat="server" />
