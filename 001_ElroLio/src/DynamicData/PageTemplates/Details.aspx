<%@ Page Language="C#" MasterPageFile="~/Site.master" Inherits="ElroLio.Details" %>
<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:DynamicDataManager ID="DynamicDataManager1" runat="server" />
    <asp:ScriptManagerProxy ID="ScriptManagerProxy1" runat="server" />
    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
        <ContentTemplate>
            <asp:ValidationSummary ID="ValidationSummary1" runat="server" HeaderText="List of validation errors" />
            <asp:DynamicValidator ID="DetailsViewValidator" runat="server" ControlToValidate="DetailsView1" Display="None" Visible="false" />
            <asp:DetailsView ID="DetailsView1" runat="server" DataSourceID="DetailsDataSource" OnItemDeleted="DetailsView1_ItemDeleted">
                <Fields>
                    <asp:TemplateField>
                        <ItemTemplate>
                            <elro:ActionHyperLink ID="EditHyperLink" runat="server" Action="Edit" Text="Edit" />
                            <asp:LinkButton ID="DeleteLinkButton" runat="server" CommandName="Delete" CausesValidation="false"
                                OnClientClick="return confirm('Are you sure you want to delete this item?');" Text="Delete" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Fields>
            </asp:DetailsView>
            <asp:EntityDataSource ID="DetailsDataSource" runat="server" EnableDelete="true" />
            <asp:HyperLink ID="ListHyperLink" runat="server" Text="Show all items" />
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
