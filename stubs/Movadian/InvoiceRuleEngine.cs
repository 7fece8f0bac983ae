// Stands in for the invoice validation of the Movadian tax-authority client library: the checks an
// invoice packet must pass before it is sent (the fields the tax authority requires).
using System.Collections.Generic;
using System.Linq;
using Movadian.Dto;

namespace Movadian.InvoiceRuleEngine
{
    public class InvoiceDtoValidation
    {
        // Returns the reasons the invoice cannot be sent; an empty list means it can.
        public List<string> CheckInvoice(InvoiceDto invoice)
        {
            var errors = new List<string>();
            var header = invoice?.Header;
            if (header == null)
            {
                errors.Add("سرآیند صورتحساب خالی است");
                return errors;
            }
            if (header.Taxid == null || header.Taxid.Length != 22) errors.Add("شماره منحصر به فرد مالیاتی باید ۲۲ نویسه باشد");
            if (string.IsNullOrEmpty(header.Inno)) errors.Add("سریال صورتحساب خالی است");
            if (header.Indatim <= 0) errors.Add("تاریخ صورتحساب خالی است");
            if (string.IsNullOrEmpty(header.Tins)) errors.Add("شماره اقتصادی فروشنده خالی است");
            if (header.Inty == 1 && string.IsNullOrEmpty(header.Tinb)) errors.Add("شماره اقتصادی خریدار در صورتحساب نوع اول لازم است");
            if (header.Ins != 1 && string.IsNullOrEmpty(header.Irtaxid)) errors.Add("شماره مالیاتی صورتحساب مرجع خالی است");
            if (invoice.Body == null || invoice.Body.Count == 0)
            {
                errors.Add("صورتحساب ردیف کالا ندارد");
                return errors;
            }
            if (invoice.Body.Any(x => x.Sstid == 0)) errors.Add("شناسه مالیاتی کالا برای همه ردیف ها لازم است");
            if (invoice.Body.Any(x => x.Am <= 0)) errors.Add("مقدار کالا باید بیشتر از صفر باشد");
            return errors;
        }
    }
}
