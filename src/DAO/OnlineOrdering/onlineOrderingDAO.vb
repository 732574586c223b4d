Namespace DAO.OnlineOrdering
    ''' <summary>
    ''' The online ordering calls that onlineOrderingDAOImpl serves.
    ''' </summary>
    Public Interface onlineOrderingDAO
        Function downloadNewOrders() As Integer
        ''' <summary>
        ''' Each inner list is one order with one row per item, and callers read the order-level
        ''' fields from row 0.
        ''' </summary>
        Function getOnlineOrdersKitchenLogs() As List(Of List(Of DTO.OnlineOrdering.onlineKitchenLogDTO))
        ''' <summary>
        ''' printThenSetAsPrinted calls this only after the docket printed, then calls
        ''' setOrderAsPrintedLocal when the local SQL flag is 1.
        ''' </summary>
        Function setOrderAsPrinted(orderID As Integer) As Integer
        Function setOrderAsPrintedLocal(orderID As Integer) As Integer
        Function printOnlineOrder(onlineOrderID As Integer) As List(Of DTO.Printing.printOrderSmallDTO)
        Function getOrder(onlineOrderID As Integer) As DTO.OnlineOrdering.onlineOrderDTO
        Function getOrderItems(onlineOrderID As Integer) As List(Of DTO.Order.orderItemsDTO)
        ''' <summary>
        ''' doTillReport shows the result only when it holds four amounts.
        ''' </summary>
        Function getTillReport() As List(Of Double)
        Function getOnlineOrderTotal(orderID As Integer) As Double
    End Interface
End Namespace
