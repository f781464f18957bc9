<%@ Page Language="C#" AutoEventWireup="false" Inherits="LinkOtherSystem_LinkToCondition" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
	<title>BuzzeBees Payment Validate Code Setting</title>
</head>
<body>
	<form id="mainForm" runat="server">
		<div id="showContent" runat="server">
			<h3><asp:Label ID="lblHeader" runat="server" /></h3>
			<a href="javascript:history.back()"><asp:Label ID="lblGoBack" runat="server" /></a>
			<div id="dvUpdateText" runat="server"></div>
			<div id="dvErrorMsg" runat="server"></div>
			<table border="1">
				<thead>
					<tr>
						<th id="thPayTypeID" runat="server"><asp:Label ID="lblPayTypeID" runat="server" /></th>
						<th id="thPaymentName" runat="server"><asp:Label ID="lblPaymentName" runat="server" /></th>
						<th id="thStarCharacter" runat="server"><asp:Label ID="lblStartCharacter" runat="server" /></th>
						<th id="thValidLen_Start" runat="server"><asp:Label ID="lblValidLen_Start" runat="server" /></th>
						<th id="thValidLen_End" runat="server"><asp:Label ID="lblValidLen_End" runat="server" /></th>
						<th id="thNumericOnly" runat="server"><asp:Label ID="lblNumericOnly" runat="server" /></th>
						<th id="thIsManualPayment" runat="server"><asp:Label ID="lblIsManualPayment" runat="server" /></th>
						<th id="thEdit" runat="server"><asp:Label ID="lblEdit" runat="server" /></th>
					</tr>
				</thead>
				<tbody id="dvPaymentCondition" runat="server"></tbody>
			</table>
		</div>
	</form>
</body>
</html>
