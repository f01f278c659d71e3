<%@ Page Inherits="jQueryExtensions.DisplayOrders" %>

<!DOCTYPE html>
<html>
<head runat="server">
    <title>Orders</title>
    <script type="text/javascript" src="node_modules/jquery/dist/jquery.min.js"></script>
    <script type="text/javascript">
        $(function () {
            function callService(method, data, done) {
                $.ajax({
                    type: "POST",
                    url: "NorthwindData.svc/" + method,
                    contentType: "application/json; charset=utf-8",
                    data: JSON.stringify(data),
                    dataType: "json",
                    success: function (result) { done(result.d); },
                    error: function (xhr) { $("#UpdateLabel").text(method + " failed (" + xhr.status + ")."); }
                });
            }

            function showYear() {
                var year = $("#lstYears").val();
                $("#orders tbody tr").each(function () {
                    $(this).toggle(!year || $(this).data("order").RequiredDate.slice(-4) === year);
                });
            }

            $("#lstCustomers").change(function () {
                $("#orders tbody").empty();
                $("#UpdateLabel").text("");
                if (!this.value) return;
                callService("GetOrdersForCustomer", { CustId: this.value }, function (orders) {
                    $.each(orders, function (i, order) {
                        $("<tr>").data("order", order).append(
                            $("<td>").text(order.OrderId),
                            $("<td>").text(order.CompanyName),
                            $("<td>").append($("<input type='text' class='requiredDate'>").val(order.RequiredDate)),
                            $("<td>").append($("<a href='#' class='delete'>Delete</a>"))
                        ).appendTo("#orders tbody");
                    });
                    showYear();
                });
            });

            $("#lstYears").change(showYear);

            $("#orders").on("click", "a.delete", function (e) {
                e.preventDefault();
                var row = $(this).closest("tr"), id = row.data("order").OrderId;
                callService("DeleteOrder", { ordIdIn: String(id) }, function (deleted) {
                    if (deleted === id) {
                        row.remove();
                        $("#UpdateLabel").text("Order " + id + " deleted.");
                    } else {
                        $("#UpdateLabel").text("Order " + id + " was not found.");
                    }
                });
            });

            $("#btnUpdate").click(function () {
                var rows = $("#orders tbody tr").filter(function () {
                    return $(this).find(".requiredDate").val() !== $(this).data("order").RequiredDate;
                });
                var changed = rows.map(function () {
                    return $.extend({}, $(this).data("order"), { RequiredDate: $(this).find(".requiredDate").val() });
                }).get();
                if (!changed.length) {
                    $("#UpdateLabel").text("No required date was changed.");
                    return;
                }
                callService("UpdateOrders", { ords: changed }, function (saved) {
                    if (saved) {
                        rows.each(function (i) { $(this).data("order", changed[i]); });
                        showYear();
                    } else {
                        $("#lstCustomers").change();
                    }
                    $("#UpdateLabel").text(saved ? changed.length + " order(s) updated." : "An order was no longer there; the others were updated.");
                });
            });
        });
    </script>
</head>
<body>
    <form id="form1" runat="server">
        <asp:ScriptManager ID="Scriptmanager1" runat="server" />
        <p>
            Customer:
            <asp:DropDownList ID="lstCustomers" runat="server" DataSourceID="CustomerDataSource"
                DataTextField="CompanyName" DataValueField="CustomerID" AppendDataBoundItems="true">
                <asp:ListItem Value="">-- Choose a customer --</asp:ListItem>
            </asp:DropDownList>
            Year:
            <asp:DropDownList ID="lstYears" runat="server">
                <asp:ListItem Value="">All years</asp:ListItem>
                <asp:ListItem>1996</asp:ListItem>
                <asp:ListItem>1997</asp:ListItem>
                <asp:ListItem>1998</asp:ListItem>
            </asp:DropDownList>
        </p>
        <asp:EntityDataSource ID="CustomerDataSource" runat="server" ConnectionString="name=northwndEntities"
            DefaultContainerName="northwndEntities" EntitySetName="Customers" OrderBy="it.CompanyName" />
        <table id="orders">
            <thead>
                <tr><th>Order</th><th>Company</th><th>Required date</th><th></th></tr>
            </thead>
            <tbody></tbody>
        </table>
        <input type="button" id="btnUpdate" value="Update" />
        <asp:Label ID="UpdateLabel" runat="server" />
    </form>
</body>
</html>
