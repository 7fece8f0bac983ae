''' <summary>
''' Displays one of six stacked labels according to the invoice type assigned to FactorType, with
''' each label sized to fill the whole control at load.
''' </summary>
Public Class FactorTypeIndicator
    ''' <summary>
    ''' The setter doesn't run for this default, so the labels keep their designer visibility until
    ''' FactorType is assigned.
    ''' </summary>
    Private _FactorType As InvoiceCls.InvoiveTypeCST = InvoiceCls.InvoiveTypeCST.Sell2

    Public Property FactorType As InvoiceCls.InvoiveTypeCST
        Get
            Return _FactorType
        End Get
        Set(value As InvoiceCls.InvoiveTypeCST)
            _FactorType = value

            ' Any type that matches none of these six comparisons leaves every label hidden.
            Foroosh.Visible = value = InvoiceCls.InvoiveTypeCST.Sell2
            Kharid.Visible = value = InvoiceCls.InvoiveTypeCST.Buy
            MarjooBe.Visible = value = InvoiceCls.InvoiveTypeCST.FromBuy
            MarjooAz.Visible = value = InvoiceCls.InvoiveTypeCST.FromSell

            ResidLBL.Visible = value = InvoiceCls.InvoiveTypeCST.TransferIn
            HavalehLbl.Visible = value = InvoiceCls.InvoiveTypeCST.TransferOut
        End Set
    End Property

    Private Sub FactorTypeIndicator_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sizes are copied only once, at Load, so the labels don't follow later resizing of the
        ' control.
        Foroosh.Size = Me.Size
        Kharid.Size = Me.Size
        MarjooBe.Size = Me.Size
        MarjooAz.Size = Me.Size
        ResidLBL.Size = Me.Size
        HavalehLbl.Size = Me.Size

    End Sub
End Class
