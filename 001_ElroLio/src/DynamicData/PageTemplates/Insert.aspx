<%@ Page Language="C#" MasterPageFile="~/Site.master" Inherits="ElroLio.Insert" %>
<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:DynamicDataManager ID="DynamicDataManager1" runat="server" />
    <asp:ScriptManagerProxy ID="ScriptManagerProxy1" runat="server" />
    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
        <ContentTemplate>
            <asp:ValidationSummary ID="ValidationSummary1" runat="server" HeaderText="List of validation errors" />
            <asp:DynamicValidator ID="DetailsViewValidator" runat="server" ControlToValidate="DetailsView1" Display="None" Visible="false" />
            <asp:DetailsView ID="DetailsView1" runat="server" DataSourceID="DetailsDataSource" DefaultMode="Insert" AutoGenerateInsertButton="true" OnItemInserted="DetailsView1_ItemInserted" OnItemCommand="DetailsView1_ItemCommand" />
            <asp:EntityDataSource ID="DetailsDataSource" runat="server" EnableInsert="true" />
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
