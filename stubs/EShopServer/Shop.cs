// The online shop's data and the endpoints of its REST API that the program's EShopApi calls
// (stand-in; see Program.cs). Every change is written back to the data file at once. Each write
// answers with the result the client reads: statusCode 200 and the title the client checks for
// that call, or another code with a title and a description saying why it was refused.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Newtonsoft.Json;

namespace EShopServer
{
    class Result
    {
        public int StatusCode;
        public string StatusTitle, Description = "", RequestId, ResponseId;
    }

    class Category { public string AccountingId, Title, MetaDescription, ParentId, ImageBase64; public int OrderNo; public bool IsActive = true; }
    class Group { public int AccountingId; public string Title; }
    class Product
    {
        public int Id, AccountingId;
        public bool IsActive = true;
        public Dictionary<string, object> Product_, Detail;
        public List<Dictionary<string, object>> Prices, SalesOptions, Properties;
        public string Title => Product_ != null && Product_.TryGetValue("title", out var t) ? Convert.ToString(t) : "";
    }
    class GalleryImage { public int Id; public string OwnerAccountingId, ImageAlt, ImageBase64, ModifyTime; public bool IsActive = true; }
    class Slider { public int Id; public string Key = "SLIDER", Value, ImageBase64, ImageAlt, Destination; public bool IsActive = true; }
    class ShopImage { public int Id, DestinationType, Position; public string ImageBase64, ImageAlt, DestinationTarget; public bool IsActive = true; }
    class TempGroup
    {
        public int Id, Priority, LimitGroupSaleCount;
        public string Title, Icon, CoverImage, CoverImageAlt, PositionType, Slug;
        public bool IsActive, HasDateLimitation;
        public DateTime ExpireDate;
    }
    class TempGroupProduct { public int TemporaryGroupId, ProductId; public decimal DiscountRate; }
    class Coupon { public int Id; public string Code; public decimal DiscountPercent; public DateTime ExpireDate; public bool IsActive; }
    class Account
    {
        public string Id, Phone, Email, TaxCode, IdCode, Fullname, SuspendMessage, Role, Province, City;
        public int AccountingId, PriceLevel, AccountType = 1, RoleId;
        public double Remain;
        public bool IsSuspend, IsPhoneVerify, IsEmailVerify, IsIdCodeVerify;
    }
    class Address { public string Firstname, Lastname, Phone, ProvinceTitle, CityTitle, PostalAddress, PostalCode, PlateNo, UnitNo; }
    class Payment { public decimal Amount; public string CardNumber, RefId, Rrn, PayGateTranDate, PayGateTranID; public bool HasPaid; public long PayGateTranDateEpoch; }
    class PaymentDoc { public string PaymentMethodTitle, RefId; }
    class InvoiceLine
    {
        public int AccountingId;
        public decimal Quantity, Fee, UnitRate = 1, DiscountPercent, TaX1Percent, TaX2Percent;
        public string Unit, SerialNo;
    }
    class Invoice
    {
        public string InvoiceId, InvoiceDate, AccountId, AddressId, PaymentDocId, Comment;
        public Address Address = new Address();
        public Payment BankGatewayTransaction = new Payment();
        public PaymentDoc PaymentDoc = new PaymentDoc();
        public List<InvoiceLine> Products = new List<InvoiceLine>();
        public bool IsDownload;
        public int AccountingSerialNo, StatusId;
    }
    class InsideServer { public string Url, UserId, Username, ApiKey, BelroroUsername, BelroroPassword; }

    class Store
    {
        public int LastId;
        public List<Category> Categories = new List<Category>();
        public List<Group> Groups1 = new List<Group>(), Groups2 = new List<Group>(), Groups3 = new List<Group>();
        public List<Product> Products = new List<Product>();
        public List<GalleryImage> ProductGallery = new List<GalleryImage>(), CategoryGallery = new List<GalleryImage>();
        public List<Slider> Sliders = new List<Slider>();
        public List<ShopImage> Images = new List<ShopImage>();
        public List<TempGroup> TemporaryGroups = new List<TempGroup>();
        public List<TempGroupProduct> TemporaryGroupProducts = new List<TempGroupProduct>();
        public List<Coupon> Coupons = new List<Coupon>();
        public List<Account> Accounts = new List<Account>();
        public List<Invoice> Invoices = new List<Invoice>();
        public InsideServer InsideServer;
    }

    // Request shapes as the program sends them.
    class IdModel { public int Id; public bool IsActive; }
    class GroupModel { public int AccountingId; public string Title; }
    class CategoryImageModel { public string AccountingId, ImageAlt, ImageBase64; }
    class CategoryStatusModel { public string AccountingId; public bool IsActive; }
    class GoodModel
    {
        public Dictionary<string, object> Product, Detail;
        public List<Dictionary<string, object>> Prices, SalesOptions, Properties;
    }
    class AccountingIdModel { public int AccountingId; public bool IsActitve; }
    class GalleryModel { public int Id, AccountingId; public string Image, ImageAlt; public bool IsActive; }
    class SliderModel { public string ImageBase64, ImageAlt, Destination, Value; }
    class ImageModel { public int Id, DestinationType, Position; public string Image, ImageAlt, DestinationTarget; }
    class TempGroupStatusModel { public int TemporaryGroupId; public bool IsActive; }
    class TempGroupProductModel { public int TemporaryGroupId, AccountingId, ProductId; public decimal DiscountRate; }
    class DownloadStatusModel { public string Id; public bool IsDownload; }
    class InvoiceStatusModel { public string Id; public int InvoiceSerial, StatusId; }
    class InvoiceDetailModel { public string InvoiceId; public int InvoiceSerialNo; public List<DetailLineModel> Details; }
    class DetailLineModel { public int ProductAccountingId; public decimal Quantity, Fee, UnitRate, DiscountRate, Tax1Amount, Tax2Amount; public string Unit, SerialNo; }
    class SuspendModel { public string Id, SuspendMessage; public bool IsSuspend; }
    class TokenModel { public string UserApiKey, SecretKey; }

    class Shop
    {
        readonly string dataFile, apiKey, secretKey;
        readonly HashSet<string> tokens = new HashSet<string>();
        Store s;
        DateTime read;

        public Shop(string dataFile, string apiKey, string secretKey)
        {
            this.dataFile = dataFile; this.apiKey = apiKey; this.secretKey = secretKey;
            s = File.Exists(dataFile) ? JsonConvert.DeserializeObject<Store>(File.ReadAllText(dataFile)) ?? new Store() : new Store();
            read = File.Exists(dataFile) ? File.GetLastWriteTimeUtc(dataFile) : DateTime.MinValue;
        }

        // The shop's site writes its customers and orders into the data file: a file changed since
        // it was read or written here is read again (a file still being written is read next time).
        void ReadIfChanged()
        {
            if (!File.Exists(dataFile) || File.GetLastWriteTimeUtc(dataFile) == read) return;
            try
            {
                var changed = File.GetLastWriteTimeUtc(dataFile);
                s = JsonConvert.DeserializeObject<Store>(File.ReadAllText(dataFile)) ?? new Store();
                read = changed;
            }
            catch (JsonException) { }
        }

        void Save()
        {
            var tmp = dataFile + ".tmp";
            File.WriteAllText(tmp, JsonConvert.SerializeObject(s, Formatting.Indented));
            if (File.Exists(dataFile)) File.Delete(dataFile);
            File.Move(tmp, dataFile);
            read = File.GetLastWriteTimeUtc(dataFile);
        }

        int NewId() => ++s.LastId;

        static Reply Json(object body, int status = 200) => new Reply { Status = status, Body = body };
        Reply Done(string title, string responseId = null, string requestId = null)
        {
            Save();
            return Json(new Result { StatusCode = 200, StatusTitle = title, ResponseId = responseId, RequestId = requestId });
        }
        static Reply Refuse(int code, string title, string description) =>
            Json(new Result { StatusCode = code, StatusTitle = title, Description = description });
        static Reply NotFound(string what) => Refuse(404, what.ToUpperInvariant() + "_NOT_FOUND", $"No {what.ToLowerInvariant().Replace('_', ' ')} has this id.");

        static bool IsImage(string base64)
        {
            if (string.IsNullOrEmpty(base64)) return false;
            try { return Convert.FromBase64String(base64).Length > 0; } catch { return false; }
        }
        static string Url(Request r, string kind, int id, string base64) => string.IsNullOrEmpty(base64) ? "" : $"{r.Origin}/files/{kind}/{id}";

        public Reply Handle(Request r)
        {
            ReadIfChanged();
            var p = r.Path.ToLowerInvariant();
            if (p.StartsWith("files/")) return ImageFile(p.Split('/'));
            if (!p.StartsWith("api/")) return Json(null, 404);
            p = p.Substring(4);
            if (p == "auth" && r.Method == "POST") return Auth(r.Read<TokenModel>());
            var auth = r.Authorization;
            if (!auth.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) || !tokens.Contains(auth.Substring(7).Trim()))
                return Json(new Result { StatusCode = 401, StatusTitle = "UNAUTHORIZED", Description = "Sign in first (auth)." }, 401);
            var route = r.Method + " " + p;
            switch (route)
            {
                case "GET productcategory": return Json(s.Categories.Select(c => new { c.AccountingId, c.Title, c.MetaDescription, c.ParentId, c.OrderNo, c.IsActive }));
                case "POST productcategory": return AddCategory(r.Read<Category>());
                case "POST productcategory/image": return CategoryImage(r.Read<CategoryImageModel>());
                case "POST productcategory/changeactivestatus": return CategoryStatus(r.Read<CategoryStatusModel>());
                case "POST productcategory/remove": return RemoveCategory(r.Read<CategoryStatusModel>());
                case "POST productgroup1": return AddGroup(s.Groups1, 1, r.Read<GroupModel>());
                case "POST productgroup2": return AddGroup(s.Groups2, 2, r.Read<GroupModel>());
                case "POST productgroup3": return AddGroup(s.Groups3, 3, r.Read<GroupModel>());
                case "POST product/addonebyaccountingids":
                    {
                        var m = r.Read<GoodModel>();
                        var why = AddProduct(m, out var product);
                        return why != null ? why : Done("PRODUCT_ADD_DONE", product.Id.ToString(), product.AccountingId.ToString());
                    }
                case "POST product/addlistbyaccountingids": return AddProducts(JsonConvert.DeserializeObject<List<GoodModel>>(r.Body) ?? new List<GoodModel>());
                case "POST product/removebyaccountingid": return RemoveProduct(r.Read<AccountingIdModel>().AccountingId);
                case "POST product/changeactivestatusbyaccountingid":
                    {
                        var m = r.Read<AccountingIdModel>();
                        var product = s.Products.FirstOrDefault(x => x.AccountingId == m.AccountingId);
                        if (product == null) return NotFound("product");
                        product.IsActive = m.IsActitve;
                        return Done("PRODUCT_CHANGE_ACTIVE_STATUS_BY_ACCOUNTING_ID_DONE");
                    }
                case "POST product/image": return ProductImage(r.Read<CategoryImageModel>());
                case "GET productgallery/getbyproductaccountingid": return Json(Gallery(s.ProductGallery, r.Q("id")));
                case "POST productgallery/addbyaccountingid":
                    {
                        var m = r.Read<GalleryModel>();
                        if (!s.Products.Any(x => x.AccountingId == m.AccountingId)) return NotFound("product");
                        return AddGallery(s.ProductGallery, m, "PRODUCT_IMAGE_ADD_DONE");
                    }
                case "POST productgallery/modify": return ModifyGallery(s.ProductGallery, r.Read<GalleryModel>(), "PRODUCT_IMAGE_MODIFY_DONE");
                case "POST productgallery/remove": return RemoveGallery(s.ProductGallery, r.Read<IdModel>().Id, "PRODUCT_IMAGE_REMOVE_DONE");
                case "GET productcategorygallery/getbyproductcategoryaccountingid": return Json(Gallery(s.CategoryGallery, r.Q("id")));
                case "POST productcategorygallery/addbyaccountingid":
                    {
                        var m = r.Read<GalleryModel>();
                        if (!s.Categories.Any(x => x.AccountingId == m.AccountingId.ToString())) return NotFound("product_category");
                        return AddGallery(s.CategoryGallery, m, "PRODUCT_CATEGORY_IMAGE_ADD_BY_ACCOUNTING_ID_DONE");
                    }
                case "POST productcategorygallery/modify": return ModifyGallery(s.CategoryGallery, r.Read<GalleryModel>(), "PRODUCT_CATEGORY_IMAGE_MODIFY_DONE");
                case "POST productcategorygallery/remove": return RemoveGallery(s.CategoryGallery, r.Read<IdModel>().Id, "PRODUCT_CATEGORY_IMAGE_REMOVE_DONE");
                case "GET contentvalues/slidergetall":
                    return Json(s.Sliders.Select(x => new { x.Id, x.Key, x.Value, Image = Url(r, "slider", x.Id, x.ImageBase64), x.ImageAlt, x.Destination, x.IsActive }));
                case "POST contentvalues/addslider":
                    {
                        var m = r.Read<SliderModel>();
                        if (!IsImage(m.ImageBase64)) return Refuse(400, "SILDER_IMAGE_INVALID", "The slider needs an image.");
                        var slider = new Slider { Id = NewId(), Value = m.Value, ImageBase64 = m.ImageBase64, ImageAlt = m.ImageAlt, Destination = m.Destination };
                        s.Sliders.Add(slider);
                        return Done("SILDER_ADD_DONE", slider.Id.ToString());
                    }
                case "POST contentvalues/removeslider":
                    return s.Sliders.RemoveAll(x => x.Id == r.Read<IdModel>().Id) == 0 ? NotFound("silder") : Done("SILDER_REMOVE_DONE");
                case "POST contentvalues/changeactivestatus":
                    {
                        var m = r.Read<IdModel>();
                        var slider = s.Sliders.FirstOrDefault(x => x.Id == m.Id);
                        if (slider == null) return NotFound("content");
                        slider.IsActive = m.IsActive;
                        return Done("CONTENT_CHANGE_ACTIVE_STATUS_DONE");
                    }
                case "GET image/getall": return Json(s.Images.Select(x => ImageOut(r, x)));
                case "GET image":
                    {
                        var image = s.Images.FirstOrDefault(x => x.Id == r.QInt("id", 0));
                        return image == null ? Json(null, 404) : Json(ImageOut(r, image));
                    }
                case "POST image":
                    {
                        var m = r.Read<ImageModel>();
                        if (!IsImage(m.Image)) return Refuse(400, "IMAGE_INVALID", "The image is missing or not Base64.");
                        var image = new ShopImage { Id = NewId() };
                        SetImage(image, m);
                        s.Images.Add(image);
                        return Done("IMAGE_ADD_DONE", image.Id.ToString());
                    }
                case "POST image/modify":
                    {
                        var m = r.Read<ImageModel>();
                        var image = s.Images.FirstOrDefault(x => x.Id == m.Id);
                        if (image == null) return NotFound("image");
                        if (!IsImage(m.Image)) return Refuse(400, "IMAGE_INVALID", "The image is missing or not Base64.");
                        SetImage(image, m);
                        // The program reads the add title as the answer to a change too.
                        return Done("IMAGE_ADD_DONE", image.Id.ToString());
                    }
                case "POST image/remove":
                    return s.Images.RemoveAll(x => x.Id == r.Read<IdModel>().Id) == 0 ? NotFound("image") : Done("IMAGE_REMOVE_DONE");
                case "POST image/changeactivestatus":
                    {
                        var m = r.Read<IdModel>();
                        var image = s.Images.FirstOrDefault(x => x.Id == m.Id);
                        if (image == null) return NotFound("image");
                        image.IsActive = m.IsActive;
                        return Done("IMAGE_CHANGE_ACTIVE_STATUS_DONE");
                    }
                case "GET temporarygroup/getall":
                    {
                        bool onlyActive = string.Equals(r.Q("onlyactive"), "true", StringComparison.OrdinalIgnoreCase);
                        return Json(s.TemporaryGroups.Where(g => !onlyActive || (g.IsActive && !(g.HasDateLimitation && g.ExpireDate < DateTime.Today)))
                            .OrderBy(g => g.Priority).Select(g => TempGroupOut(r, g)));
                    }
                case "GET temporarygroup":
                    {
                        var group = s.TemporaryGroups.FirstOrDefault(x => x.Id == r.QInt("id", 0));
                        return group == null ? Json(null, 404) : Json(TempGroupOut(r, group));
                    }
                case "POST temporarygroup": return SaveTempGroup(r.Read<TempGroup>(), true);
                case "POST temporarygroup/modify": return SaveTempGroup(r.Read<TempGroup>(), false);
                case "POST temporarygroup/remove":
                    {
                        int id = r.Read<TempGroupProductModel>().TemporaryGroupId;
                        if (s.TemporaryGroups.RemoveAll(x => x.Id == id) == 0) return NotFound("temporary_group");
                        s.TemporaryGroupProducts.RemoveAll(x => x.TemporaryGroupId == id);
                        return Done("TEMPORARY_GROUP_REMOVE_DONE");
                    }
                case "POST temporarygroup/changeactivestatus":
                    {
                        var m = r.Read<TempGroupStatusModel>();
                        var group = s.TemporaryGroups.FirstOrDefault(x => x.Id == m.TemporaryGroupId);
                        if (group == null) return NotFound("temporary_group");
                        group.IsActive = m.IsActive;
                        return Done("TEMPORARY_GROUP_CHANGE_ACTIVE_STATUS_DONE");
                    }
                case "GET temporarygroupproduct":
                    {
                        int id = r.QInt("temporaryGroupId", 0);
                        return Json(s.TemporaryGroupProducts.Where(x => x.TemporaryGroupId == id)
                            .Join(s.Products, x => x.ProductId, pr => pr.Id, (x, pr) => new { Id = pr.Id, pr.AccountingId, pr.Title, x.DiscountRate }));
                    }
                case "POST temporarygroupproduct/addbyaccountingid":
                    {
                        var m = r.Read<TempGroupProductModel>();
                        if (!s.TemporaryGroups.Any(x => x.Id == m.TemporaryGroupId)) return NotFound("temporary_group");
                        var product = s.Products.FirstOrDefault(x => x.AccountingId == m.AccountingId);
                        if (product == null) return NotFound("product");
                        if (m.DiscountRate < 0 || m.DiscountRate > 1) return Refuse(400, "TEMPORARY_GROUP_PRODUCT_DISCOUNT_INVALID", "The discount rate is a fraction from 0 to 1.");
                        if (s.TemporaryGroupProducts.Any(x => x.TemporaryGroupId == m.TemporaryGroupId && x.ProductId == product.Id))
                            return Refuse(409, "TEMPORARY_GROUP_PRODUCT_DUPLICATE", "The product is in the group already.");
                        s.TemporaryGroupProducts.Add(new TempGroupProduct { TemporaryGroupId = m.TemporaryGroupId, ProductId = product.Id, DiscountRate = m.DiscountRate });
                        return Done("TEMPORARY_GROUP_PRODUCT_ADD_DONE");
                    }
                case "POST temporarygroupproduct/removeproduct":
                    {
                        var m = r.Read<TempGroupProductModel>();
                        return s.TemporaryGroupProducts.RemoveAll(x => x.TemporaryGroupId == m.TemporaryGroupId && x.ProductId == m.ProductId) == 0
                            ? NotFound("temporary_group_product") : Done("TEMPORARY_GROUP_PRODUCT_REMOVE_DONE");
                    }
                case "GET discountcoupen/getall": return Json(s.Coupons);
                case "POST discountcoupen": return SaveCoupon(r.Read<Coupon>(), true);
                case "POST discountcoupen/modify": return SaveCoupon(r.Read<Coupon>(), false);
                case "GET invoice/getbydownloadstatus":
                    {
                        bool down = string.Equals(r.Q("IsDownload"), "true", StringComparison.OrdinalIgnoreCase);
                        int page = Math.Max(1, r.QInt("Page", 1)), count = Math.Max(1, r.QInt("Count", 20));
                        return Json(s.Invoices.Where(x => x.IsDownload == down).OrderBy(x => x.InvoiceDate).Skip((page - 1) * count).Take(count)
                            .Select(x => new { x.InvoiceId, x.InvoiceDate, x.AccountId, x.AddressId, x.Address, x.Comment, DetailCount = x.Products.Count, x.BankGatewayTransaction, x.PaymentDocId, x.PaymentDoc }));
                    }
                case "GET invoice/getbyinvoiceid":
                    {
                        var inv = s.Invoices.FirstOrDefault(x => x.InvoiceId == r.Q("InvoiceId"));
                        return inv == null ? Json(null, 404) : Json(InvoiceOut(inv));
                    }
                case "POST invoice/setdownloadstatus":
                    {
                        var m = r.Read<DownloadStatusModel>();
                        var inv = s.Invoices.FirstOrDefault(x => x.InvoiceId == m.Id);
                        if (inv == null) return NotFound("invoice");
                        inv.IsDownload = m.IsDownload;
                        return Done("INVOICE_DOWNLOADSTATUS_UPDATE_DONE");
                    }
                case "POST invoice/modifydetail": return ModifyInvoice(r.Read<InvoiceDetailModel>());
                case "POST invoice/setinvoicestatus":
                    {
                        var m = r.Read<InvoiceStatusModel>();
                        var inv = s.Invoices.FirstOrDefault(x => x.InvoiceId == m.Id);
                        if (inv == null) return NotFound("invoice");
                        inv.StatusId = m.StatusId;
                        inv.AccountingSerialNo = m.InvoiceSerial;
                        return Done("INVOICE_STATUS_UPDATE_DONE");
                    }
                case "GET account/oncloud": return Json(s.Accounts.Where(x => x.AccountingId == 0));
                case "GET account":
                    {
                        var acc = s.Accounts.FirstOrDefault(x => x.Id == r.Q("AccountId"));
                        return acc == null ? Json(new { }, 404) : Json(acc);
                    }
                case "POST account/addone": return AddAccount(r.Read<Account>());
                case "POST accountmodify/accountingdata":
                    {
                        var m = r.Read<Account>();
                        var acc = s.Accounts.FirstOrDefault(x => x.Id == m.Id);
                        if (acc == null) return NotFound("account");
                        if (m.AccountingId <= 0) return Refuse(400, "ACCOUNT_ACCOUNTINGID_INVALID", "The accounting id is missing.");
                        acc.AccountingId = m.AccountingId; acc.PriceLevel = m.PriceLevel; acc.AccountType = m.AccountType;
                        acc.TaxCode = m.TaxCode; acc.Remain = m.Remain;
                        return Done("ACCOUNT_MODIFY_DONE", acc.Id);
                    }
                case "POST accountmodify/suspend":
                    {
                        var m = r.Read<SuspendModel>();
                        var acc = s.Accounts.FirstOrDefault(x => x.Id == m.Id);
                        if (acc == null) return NotFound("account");
                        acc.IsSuspend = m.IsSuspend;
                        acc.SuspendMessage = m.IsSuspend ? m.SuspendMessage : "";
                        return Done("ACCOUNT_MODIFY_SUSPEND_DONE", acc.Id);
                    }
                case "POST thirdparty/belroroaccountingsoftware":
                    {
                        var m = r.Read<InsideServer>();
                        if (string.IsNullOrWhiteSpace(m.Url)) return Refuse(400, "THIRDPARTY_URL_INVALID", "The address of the accounting server is missing.");
                        s.InsideServer = m;
                        return Done("THIRDPARTY_MEHRACCOUNTING_MODIFY_DONE");
                    }
            }
            return Json(new Result { StatusCode = 404, StatusTitle = "NOT_FOUND", Description = route }, 404);
        }

        Reply Auth(TokenModel m)
        {
            if (m.UserApiKey != apiKey || m.SecretKey != secretKey) return Json(new { token = "", isValid = false });
            var token = Guid.NewGuid().ToString("N");
            tokens.Add(token);
            return Json(new { token, isValid = true });
        }

        Reply ImageFile(string[] parts)
        {
            string base64 = null;
            if (parts.Length == 3 && int.TryParse(parts[2], out var id))
            {
                if (parts[1] == "slider") base64 = s.Sliders.FirstOrDefault(x => x.Id == id)?.ImageBase64;
                else if (parts[1] == "image") base64 = s.Images.FirstOrDefault(x => x.Id == id)?.ImageBase64;
                else if (parts[1] == "temporarygroup") base64 = s.TemporaryGroups.FirstOrDefault(x => x.Id == id)?.CoverImage;
            }
            if (!IsImage(base64)) return Json(null, 404);
            return new Reply { Bytes = Convert.FromBase64String(base64), ContentType = "image/jpeg" };
        }

        Reply AddCategory(Category m)
        {
            if (string.IsNullOrWhiteSpace(m.AccountingId) || string.IsNullOrWhiteSpace(m.Title))
                return Refuse(400, "PRODUCT_CATEGORY_INVALID", "A category needs its accounting id and a title.");
            var c = s.Categories.FirstOrDefault(x => x.AccountingId == m.AccountingId);
            if (c == null) { c = new Category { AccountingId = m.AccountingId }; s.Categories.Add(c); }
            c.Title = m.Title; c.MetaDescription = m.MetaDescription; c.ParentId = m.ParentId; c.OrderNo = m.OrderNo;
            return Done("PRODUCT_CATEGORY_ADD_DONE", c.AccountingId);
        }

        Reply CategoryImage(CategoryImageModel m)
        {
            var c = s.Categories.FirstOrDefault(x => x.AccountingId == m.AccountingId);
            if (c == null) return NotFound("product_category");
            if (!IsImage(m.ImageBase64)) return Refuse(400, "PRODUCT_CATEGORY_IMAGE_INVALID", "The image is missing or not Base64.");
            c.ImageBase64 = m.ImageBase64;
            return Done("PRODUCT_CATEGORY_IMAGE_DONE");
        }

        Reply CategoryStatus(CategoryStatusModel m)
        {
            var c = s.Categories.FirstOrDefault(x => x.AccountingId == m.AccountingId);
            if (c == null) return NotFound("product_category");
            c.IsActive = m.IsActive;
            return Done("PRODUCT_CATEGORY_CHNAGE_ACTIVE_DONE");
        }

        Reply RemoveCategory(CategoryStatusModel m)
        {
            // A category the shop does not hold is answered PRODUCT_CATEGORY_REMOVE_FAILED, which
            // the program takes as done; a removal is answered with the title the program checks
            // for it (it shares the temporary groups' one).
            if (s.Categories.RemoveAll(x => x.AccountingId == m.AccountingId) == 0)
                return Refuse(200, "PRODUCT_CATEGORY_REMOVE_FAILED", "The shop has no category with this accounting id.");
            s.CategoryGallery.RemoveAll(x => x.OwnerAccountingId == m.AccountingId);
            return Done("TEMPORARY_GROUP_REMOVE_DONE");
        }

        Reply AddGroup(List<Group> groups, int level, GroupModel m)
        {
            if (m.AccountingId <= 0 || string.IsNullOrWhiteSpace(m.Title))
                return Refuse(400, $"PRODUCT_GROUP{level}_INVALID", "A group needs its accounting id and a title.");
            var g = groups.FirstOrDefault(x => x.AccountingId == m.AccountingId);
            if (g == null) { g = new Group { AccountingId = m.AccountingId }; groups.Add(g); }
            g.Title = m.Title;
            return Done($"PRODUCT_GROUP{level}_ADD_DONE", g.AccountingId.ToString());
        }

        static string Field(Dictionary<string, object> d, string name)
        {
            if (d == null) return "";
            var k = d.Keys.FirstOrDefault(x => string.Equals(x, name, StringComparison.OrdinalIgnoreCase));
            return k == null ? "" : Convert.ToString(d[k]) ?? "";
        }

        // Null when stored; else the refusal.
        Reply AddProduct(GoodModel m, out Product product)
        {
            product = null;
            int.TryParse(Field(m.Product, "AccountingId"), out var accountingId);
            if (accountingId <= 0 || Field(m.Product, "title").Trim() == "")
                return Refuse(400, "PRODUCT_INVALID", "A product needs its accounting id and a title.");
            var category = Field(m.Product, "categoryId");
            if (!s.Categories.Any(x => x.AccountingId == category))
                return Refuse(400, "PRODUCT_CATEGORY_NOT_FOUND", $"The shop has no category {category}; send the category first.");
            product = s.Products.FirstOrDefault(x => x.AccountingId == accountingId);
            if (product == null) { product = new Product { Id = NewId(), AccountingId = accountingId }; s.Products.Add(product); }
            product.Product_ = m.Product.ToDictionary(x => char.ToLowerInvariant(x.Key[0]) + x.Key.Substring(1), x => x.Value);
            product.Product_["title"] = Field(m.Product, "title");
            product.Detail = m.Detail; product.Prices = m.Prices; product.SalesOptions = m.SalesOptions; product.Properties = m.Properties;
            return null;
        }

        Reply AddProducts(List<GoodModel> list)
        {
            var results = new List<Result>();
            foreach (var m in list)
            {
                var why = AddProduct(m, out var product);
                var requestId = Field(m.Product, "AccountingId");
                if (why != null) { var refused = (Result)why.Body; refused.RequestId = requestId; results.Add(refused); }
                else results.Add(new Result { StatusCode = 200, StatusTitle = "PRODUCT_ADD_LIST_ACCOUNTINGID_DONE", RequestId = requestId, ResponseId = product.Id.ToString() });
            }
            Save();
            return Json(results);
        }

        Reply RemoveProduct(int accountingId)
        {
            var product = s.Products.FirstOrDefault(x => x.AccountingId == accountingId);
            if (product == null) return NotFound("product");
            s.Products.Remove(product);
            s.ProductGallery.RemoveAll(x => x.OwnerAccountingId == accountingId.ToString());
            s.TemporaryGroupProducts.RemoveAll(x => x.ProductId == product.Id);
            return Done("PRODUCT_REMOVE_BY_ACCOUNTINGID_DONE");
        }

        Reply ProductImage(CategoryImageModel m)
        {
            if (!int.TryParse(m.AccountingId, out var accountingId) || !s.Products.Any(x => x.AccountingId == accountingId)) return NotFound("product");
            if (!IsImage(m.ImageBase64)) return Refuse(400, "PRODUCT_IMAGE_INVALID", "The image is missing or not Base64.");
            // One gallery image per alt text: the program sends its image row's id as the alt.
            var img = s.ProductGallery.FirstOrDefault(x => x.OwnerAccountingId == m.AccountingId && x.ImageAlt == m.ImageAlt);
            if (img == null) { img = new GalleryImage { Id = NewId(), OwnerAccountingId = m.AccountingId, ImageAlt = m.ImageAlt }; s.ProductGallery.Add(img); }
            img.ImageBase64 = m.ImageBase64;
            img.ModifyTime = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
            return Done("PRODUCT_IMAGE_DONE", img.Id.ToString());
        }

        static IEnumerable<object> Gallery(List<GalleryImage> list, string ownerId) =>
            list.Where(x => x.OwnerAccountingId == ownerId).Select(x => new { x.Id, x.ImageAlt, ImageFile = x.ImageBase64, x.IsActive, x.ModifyTime });

        Reply AddGallery(List<GalleryImage> list, GalleryModel m, string title)
        {
            if (!IsImage(m.Image)) return Refuse(400, "IMAGE_INVALID", "The image is missing or not Base64.");
            var img = new GalleryImage { Id = NewId(), OwnerAccountingId = m.AccountingId.ToString(), ImageAlt = m.ImageAlt, ImageBase64 = m.Image, IsActive = m.IsActive, ModifyTime = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") };
            list.Add(img);
            return Done(title, img.Id.ToString());
        }

        Reply ModifyGallery(List<GalleryImage> list, GalleryModel m, string title)
        {
            var img = list.FirstOrDefault(x => x.Id == m.Id);
            if (img == null) return NotFound("image");
            if (!IsImage(m.Image)) return Refuse(400, "IMAGE_INVALID", "The image is missing or not Base64.");
            img.ImageBase64 = m.Image; img.ImageAlt = m.ImageAlt; img.IsActive = m.IsActive;
            img.ModifyTime = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
            return Done(title, img.Id.ToString());
        }

        Reply RemoveGallery(List<GalleryImage> list, int id, string title) =>
            list.RemoveAll(x => x.Id == id) == 0 ? NotFound("image") : Done(title);

        static object ImageOut(Request r, ShopImage x) =>
            new { x.Id, Image = Url(r, "image", x.Id, x.ImageBase64), x.ImageAlt, x.DestinationType, x.DestinationTarget, x.Position, x.IsActive };

        static void SetImage(ShopImage image, ImageModel m)
        {
            image.ImageBase64 = m.Image; image.ImageAlt = m.ImageAlt; image.DestinationType = m.DestinationType;
            image.DestinationTarget = m.DestinationTarget; image.Position = m.Position;
        }

        static object TempGroupOut(Request r, TempGroup g) => new
        {
            g.Id, g.Title, g.Icon, g.Priority, CoverImage = Url(r, "temporarygroup", g.Id, g.CoverImage), g.CoverImageAlt, g.PositionType,
            g.Slug, g.IsActive, g.HasDateLimitation, g.ExpireDate, g.LimitGroupSaleCount
        };

        Reply SaveTempGroup(TempGroup m, bool add)
        {
            if (string.IsNullOrWhiteSpace(m.Title)) return Refuse(400, "TEMPORARY_GROUP_INVALID", "A temporary group needs a title.");
            if (!string.IsNullOrWhiteSpace(m.Slug) && s.TemporaryGroups.Any(x => x.Slug == m.Slug && (add || x.Id != m.Id)))
                return Refuse(409, "TEMPORARY_GROUP_DUPLICATE_SLUG", "Another temporary group has this slug.");
            var g = add ? new TempGroup { Id = NewId() } : s.TemporaryGroups.FirstOrDefault(x => x.Id == m.Id);
            if (g == null) return NotFound("temporary_group");
            g.Title = m.Title; g.Icon = m.Icon; g.Priority = m.Priority; g.CoverImageAlt = m.CoverImageAlt; g.PositionType = m.PositionType;
            g.Slug = m.Slug; g.IsActive = m.IsActive; g.HasDateLimitation = m.HasDateLimitation; g.ExpireDate = m.ExpireDate;
            g.LimitGroupSaleCount = m.LimitGroupSaleCount;
            if (IsImage(m.CoverImage)) g.CoverImage = m.CoverImage;
            if (add) s.TemporaryGroups.Add(g);
            return Done(add ? "TEMPORARY_GROUP_ADD_DONE" : "TEMPORARY_GROUP_MODIFY_DONE", g.Id.ToString());
        }

        Reply SaveCoupon(Coupon m, bool add)
        {
            if (string.IsNullOrWhiteSpace(m.Code)) return Refuse(400, "DISCOUNT_COUPEN_INVALID", "A coupon needs a code.");
            if (m.DiscountPercent < 0 || m.DiscountPercent > 100) return Refuse(400, "DISCOUNT_COUPEN_INVALID", "The discount is a percent from 0 to 100.");
            if (s.Coupons.Any(x => string.Equals(x.Code, m.Code.Trim(), StringComparison.OrdinalIgnoreCase) && (add || x.Id != m.Id)))
                return Refuse(409, "DISCOUNT_COUPEN_DUPLICATE", "Another coupon has this code.");
            var c = add ? new Coupon { Id = NewId() } : s.Coupons.FirstOrDefault(x => x.Id == m.Id);
            if (c == null) return NotFound("discount_coupen");
            c.Code = m.Code.Trim(); c.DiscountPercent = m.DiscountPercent; c.ExpireDate = m.ExpireDate; c.IsActive = m.IsActive;
            if (add) s.Coupons.Add(c);
            return Done(add ? "DISCOUNT_COUPEN_ADD_DONE" : "DISCOUNT_COUPEN_MODIFY_DONE", c.Id.ToString());
        }

        object InvoiceOut(Invoice inv)
        {
            var acc = s.Accounts.FirstOrDefault(x => x.Id == inv.AccountId);
            return new
            {
                Invoice = new { inv.InvoiceId, inv.InvoiceDate, inv.AccountId, AccountAccountingId = acc?.AccountingId ?? 0, inv.AddressId, inv.Address, inv.Comment, DetailCount = inv.Products.Count },
                Products = inv.Products.Select(l => new
                {
                    l.AccountingId,
                    Product = s.Products.FirstOrDefault(x => x.AccountingId == l.AccountingId)?.Product_ ?? new Dictionary<string, object> { ["accountingId"] = l.AccountingId, ["title"] = "" },
                    l.Quantity, l.Fee, l.Unit, l.UnitRate, l.DiscountPercent, l.TaX1Percent, l.TaX2Percent
                })
            };
        }

        Reply ModifyInvoice(InvoiceDetailModel m)
        {
            var inv = s.Invoices.FirstOrDefault(x => x.InvoiceId == m.InvoiceId);
            if (inv == null) return NotFound("invoice");
            if (m.Details == null || m.Details.Count == 0) return Refuse(400, "INVOICE_DETAIL_EMPTY", "An invoice needs at least one line.");
            inv.AccountingSerialNo = m.InvoiceSerialNo;
            inv.Products = m.Details.Select(d => new InvoiceLine
            {
                SerialNo = d.SerialNo, AccountingId = d.ProductAccountingId, Quantity = d.Quantity, Fee = d.Fee, Unit = d.Unit, UnitRate = d.UnitRate,
                DiscountPercent = d.DiscountRate, TaX1Percent = d.Tax1Amount, TaX2Percent = d.Tax2Amount
            }).ToList();
            return Done("INVOICE_MODIFY_DETAIL_DONE", inv.InvoiceId);
        }

        Reply AddAccount(Account m)
        {
            if (string.IsNullOrWhiteSpace(m.Phone)) return Refuse(400, "ACCOUNT_PHONE_INVALID", "An account needs a phone number.");
            if (s.Accounts.Any(x => x.Phone == m.Phone.Trim())) return Refuse(409, "ACCOUNT_PHONE_DUPLICATE", $"An account with phone {m.Phone} exists already.");
            if (m.AccountingId > 0 && s.Accounts.Any(x => x.AccountingId == m.AccountingId))
                return Refuse(409, "ACCOUNT_ACCOUNTINGID_DUPLICATE", $"An account is linked to accounting id {m.AccountingId} already.");
            m.Id = Guid.NewGuid().ToString();
            m.Phone = m.Phone.Trim();
            m.Role = m.RoleId == 2 ? "Customer" : m.RoleId.ToString();
            s.Accounts.Add(m);
            return Done("ACCOUNT_ADD_DONE", m.Id);
        }
    }
}
