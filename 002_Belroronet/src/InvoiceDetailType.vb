''' <summary>
''' The invoice kind in an invoice row's Type column, numbered as InvoiceCls.InvoiveTypeCST.
''' </summary>
Public Enum InvoiceDetailType
    Sell = 1
    Buy = 2
    FromSell = 3
    FromBuy = 4
    TransferOut = 5
    TransferIn = 6
End Enum

''' <summary>
''' The direction in an inventory slip row's Type column, numbered as InventoryCls.InventoryTypeCST.
''' </summary>
Public Enum InvoiceDetailIOType
    OutPut = 1
    Input = 2
End Enum
