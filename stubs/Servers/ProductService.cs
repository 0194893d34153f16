// Stand-in for the product web service SCService (SOAP 1.1 at /SCService.asmx), its two-factor sign-in endpoints (/api/send-2fa, /api/Verification-Code2-Fa) and its product image files (/images/<SKU>/<file>).
using System.Collections.Concurrent;
using System.Data;
using System.Text;
using System.Text.Json;
using System.Text.Json.Serialization;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using Microsoft.AspNetCore.Mvc;
using Microsoft.AspNetCore.StaticFiles;
using SkiaSharp;

namespace Stubs.Servers;

/// <summary>
/// SOAP 1.1 document/literal (wrapped), namespace http://api.evnolia.com/, as a .NET web-reference proxy sends
/// it: the body's element names the method and holds its parameters; the answer, &lt;Method&gt;Response, holds
/// &lt;Method&gt;Result and the ByRef parameters. Every call carries an AuthHeader (TeamName, UserName, Password,
/// InstanceID) checked against data/rts-users.json; a user with "twoFactor" must first verify the instance
/// through the two-factor endpoints (until then only GetUserInfo answers). Errors answer a SOAP fault worded
/// as ASMX words it. Data: data/products.json and the files under data/product-images/&lt;SKU&gt;/.
/// </summary>
public static class ProductService
{
    public const string Ns = "http://api.evnolia.com/";
    private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
    private static readonly object Gate = new();
    private static readonly ConcurrentDictionary<string, XmlSerializer> Serializers = new();

    // Two-factor state: the code last sent to "team/userId", and the verified "team/userId/instance" keys.
    private static readonly ConcurrentDictionary<string, string> SentCodes = new();
    private static readonly ConcurrentDictionary<string, bool> Verified = new();

    private static readonly JsonSerializerOptions Json = new(JsonSerializerDefaults.Web)
    {
        WriteIndented = true,
        DefaultIgnoreCondition = JsonIgnoreCondition.WhenWritingDefault,
        Converters = { new JsonStringEnumConverter() },
    };

    public static void MapProductService(this WebApplication app, string dataDir)
    {
        app.MapPost("/SCService.asmx", async (HttpContext context) =>
        {
            XElement answer;
            try
            {
                var envelope = await XDocument.LoadAsync(context.Request.Body, LoadOptions.None, context.RequestAborted);
                var header = envelope.Root.Element(Soap + "Header")?.Element(XName.Get("AuthHeader", Ns));
                // The method is taken from the name of the body's first element, and the
                // SOAPAction HTTP header is never read. ASMX routes by SOAPAction by default. An
                // unknown body element still gets ASMX's wording about an unrecognized SOAPAction.
                var call = envelope.Root.Element(Soap + "Body").Elements().First();
                lock (Gate)
                {
                    answer = new Service(dataDir, header).Answer(call);
                }
            }
            catch (Exception e)
            {
                context.Response.StatusCode = StatusCodes.Status500InternalServerError;
                answer = new XElement(Soap + "Fault",
                    new XElement("faultcode", e is ClientFault ? "soap:Client" : "soap:Server"),
                    new XElement("faultstring", e is ClientFault ? e.Message : "Server was unable to process request. ---> " + e.Message),
                    new XElement("detail"));
            }
            var xml = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap), new XElement(Soap + "Body", answer));
            context.Response.ContentType = "text/xml; charset=utf-8";
            await context.Response.WriteAsync("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + xml.ToString(SaveOptions.DisableFormatting));
        });

        var contentTypes = new FileExtensionContentTypeProvider();
        app.MapGet("/images/{sku}/{file}", (string sku, string file) =>
        {
            var path = ImagePath(dataDir, Uri.UnescapeDataString(sku), file);
            return File.Exists(path) && contentTypes.TryGetContentType(path, out var type) ? Results.File(path, type) : Results.NotFound();
        });

        // The code is "sent" by printing it on the server's console.
        app.MapGet("/api/send-2fa", (string team, string userId) =>
        {
            var user = Users(dataDir).FirstOrDefault(u => TwoFactorKey(u) == $"{team}/{userId}".ToLowerInvariant() && u.TwoFactor != null);
            if (user == null)
            {
                return TwoFactorAnswer(false, "No second factor is set up for this user.");
            }
            var code = Random.Shared.Next(1000000).ToString("D6");
            SentCodes[TwoFactorKey(user)] = code;
            Console.WriteLine($"Two-factor code for {user.Team}/{user.UserName} ({user.TwoFactor}): {code}");
            return TwoFactorAnswer(true, $"A code was sent to your {user.TwoFactor}.");
        });
        app.MapGet("/api/Verification-Code2-Fa", (string team, string userId, string verificationCode, [FromHeader(Name = "X-Instance-ID")] string instance) =>
        {
            var key = $"{team}/{userId}".ToLowerInvariant();
            var ok = !string.IsNullOrEmpty(instance) && SentCodes.TryGetValue(key, out var code) && code == verificationCode;
            if (ok)
            {
                SentCodes.TryRemove(key, out _);
                Verified[$"{key}/{instance}"] = true;
            }
            return TwoFactorAnswer(ok, ok ? "Verified." : "The verification code is not valid.");
        });
    }

    private static IResult TwoFactorAnswer(bool success, string message) =>
        Results.Json(new Dictionary<string, object> { ["Success"] = success, ["Message"] = message });

    private static string TwoFactorKey(ServiceUser user) => $"{user.Team}/{user.UserId}".ToLowerInvariant();

    private static string ImagePath(string dataDir, string sku, string file) =>
        Path.Combine(dataDir, "product-images", Path.GetFileName(sku ?? ""), Path.GetFileName(file ?? ""));

    private static List<ServiceUser> Users(string dataDir) =>
        JsonSerializer.Deserialize<List<ServiceUser>>(File.ReadAllText(Path.Combine(dataDir, "rts-users.json")), Json);

    /// <summary>
    /// The XML form of a value as XmlSerializer writes it, under the given element name (and item type name).
    /// </summary>
    private static XElement ToXml(string name, object value, string typeName)
    {
        var serializer = Serializers.GetOrAdd($"{value.GetType()}|{name}|{typeName}", _ =>
        {
            var overrides = new XmlAttributeOverrides();
            if (typeName != null)
            {
                overrides.Add(value.GetType().GetElementType() ?? value.GetType(), new XmlAttributes { XmlType = new XmlTypeAttribute(typeName) });
            }
            return new XmlSerializer(value.GetType(), overrides, null, new XmlRootAttribute(name) { Namespace = Ns }, Ns);
        });
        var text = new StringWriter();
        serializer.Serialize(text, value);
        return XElement.Parse(text.ToString());
    }

    private sealed class ClientFault(string message) : Exception(message);

    /// <summary>
    /// One call: signs the header's user in, reads the data, runs the method.
    /// </summary>
    private sealed class Service(string dataDir, XElement header)
    {
        private readonly Catalog catalog = JsonSerializer.Deserialize<Catalog>(File.ReadAllText(Path.Combine(dataDir, "products.json")), Json);

        public XElement Answer(XElement call)
        {
            catalog.Products.ForEach(p => p.Images.ForEach(i => i.ProductID = p.ID));
            string H(string name) => header?.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value;
            string S(string name) => call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value;
            int I(string name) => XmlConvert.ToInt32(S(name));

            var user = Users(dataDir).FirstOrDefault(u => Same(u.Team, H("TeamName")) && Same(u.UserName, H("UserName")) && u.Password == H("Password"))
                ?? throw new Exception("Invalid team name, user name or password.");
            var mfaRequired = user.TwoFactor != null && !Verified.ContainsKey($"{TwoFactorKey(user)}/{H("InstanceID")}");
            var method = call.Name.LocalName;
            if (mfaRequired && method != "GetUserInfo")
            {
                throw new Exception("Two-factor verification is required for this instance.");
            }

            object result = null;
            string typeName = null;
            var outs = new List<(string Name, object Value)>();
            switch (method)
            {
                case "GetUserInfo":
                    result = new UserInfo
                    {
                        UserID = user.UserId, ClientID = catalog.ClientId, MFARequired = mfaRequired, MFAMode = user.TwoFactor,
                        CompanyID = mfaRequired ? 0 : user.CompanyId,
                        Companies = mfaRequired ? null : new CompanyDictionary { Keys = catalog.Companies.Select(c => c.Id).ToArray(), Values = catalog.Companies.Select(c => c.Name).ToArray() },
                        SupportsKits = catalog.SupportsKits, SupportsCompanyImages = catalog.SupportsCompanyImages,
                    };
                    break;
                case "GetProductOwners":
                    result = catalog.Products.Where(p => p.Images.Any(i => Contains(i.FileName, S("fileName")) || Contains(i.OriginalFileName, S("fileName"))))
                        .Select(p => new[] { p.ProductName, p.ID }).ToArray();
                    break;
                case "IsImageUsed":
                    result = catalog.Products.Any(p => p.Images.Any(i => Contains(i.OriginalFileName, S("fileName"))));
                    break;
                case "GetThumbnail":
                    var path = ImagePath(dataDir, S("productId"), S("fileName"));
                    var bytes = File.Exists(path) ? File.ReadAllBytes(path) : throw new Exception($"Image '{S("fileName")}' of product '{S("productId")}' was not found.");
                    using (var image = SKBitmap.Decode(bytes) ?? throw new Exception($"'{S("fileName")}' is not an image."))
                    {
                        var dpi = Dpi(bytes);
                        outs.Add(("info", new ImageSizeInfo { Width = image.Width, Height = image.Height, DpiX = dpi[0], DpiY = dpi[1] }));
                        var scale = Math.Min(1.0, I("size") / (double)Math.Max(image.Width, image.Height));
                        using var thumbnail = image.Resize(new SKImageInfo(Math.Max(1, (int)(image.Width * scale)), Math.Max(1, (int)(image.Height * scale))), new SKSamplingOptions(SKFilterMode.Linear));
                        result = SKImage.FromBitmap(thumbnail).Encode(SKEncodedImageFormat.Png, 100).ToArray();
                    }
                    break;
                case "ListProductImageInfo":
                case "ListProductImages":
                    result = Find(S("sku")).Images.ToArray();
                    typeName = method == "ListProductImages" ? "ProductImage" : null;
                    break;
                case "GetKitInfo":
                    var kit = Find(S("sku"));
                    result = kit.KitItems.Count == 0 ? null : new KitInfo
                    {
                        Items = kit.KitItems.Select(k => (Entry: k, Product: Find(k.Id)))
                            .Select(k => new KitItemInfo { Type = k.Entry.Type, FriendyName = k.Product.ProductName, ID = k.Product.ID, Images = k.Product.Images.ToArray() }).ToArray(),
                    };
                    break;
                case "GetProductEditInfo":
                    var p = Find(S("sku"));
                    result = new ProductEditInfo { ID = p.ID, ProductName = p.ProductName, ListPrice = p.ListPrice, ShortDescription = p.ShortDescription, LongDescription = p.LongDescription };
                    break;
                case "UpdateProductEditInfo":
                    var edit = (ProductEditInfo)new XmlSerializer(typeof(ProductEditInfo), null, null, new XmlRootAttribute("info") { Namespace = Ns }, Ns)
                        .Deserialize(call.Elements().First(e => e.Name.LocalName == "info").CreateReader());
                    var edited = Find(edit.ID);
                    (edited.ProductName, edited.ListPrice, edited.ShortDescription, edited.LongDescription) = (edit.ProductName, edit.ListPrice, edit.ShortDescription, edit.LongDescription);
                    Save();
                    break;
                case "Get10ProductsInfo":
                case "Get10ProductsCoreInfo":
                case "Get10Products":
                case "Get10ProductsCore":
                    var found = Search(S("text"), method.EndsWith("Info"), S("settingName"), I("userId"));
                    outs.Add(("rowCount", found.Count));
                    result = found.Skip(I("start") - 1).Take(I("end") - I("start") + 1)
                        .Select(f => new ProductInfo { ID = f.ID, ProductName = f.ProductName, ManufacturerSKU = f.ManufacturerSKU, UPC = f.UPC }).ToArray();
                    typeName = method.EndsWith("Info") ? null : "Product";
                    break;
                case "ListAllSavedSearches":
                    var table = new DataTable("SavedSearch");
                    table.Columns.Add("SearchName", typeof(string));
                    table.Columns.Add("UserID", typeof(int));
                    catalog.SavedSearches.ForEach(s => table.Rows.Add(s.SearchName, s.UserId));
                    table.AcceptChanges();
                    result = table;
                    break;
                case "UpdateImageBytes":
                    UpdateImageBytes(I("imageId"), Convert.FromBase64String(S("content")), Enum.Parse<FileType>(S("type") ?? "Image"));
                    break;
                case "GetImageInfoDetails":
                case "GetImageDetails":
                    result = FindImage(I("imageId")).Image;
                    typeName = method == "GetImageDetails" ? "ProductImage" : null;
                    break;
                case "SaveProductImage":
                    result = SaveProductImage(call.Elements().First(e => e.Name.LocalName == "image"));
                    break;
                case "RemoveProductImage":
                    var (owner, removed) = FindImage(I("imageId"));
                    owner.Images.Remove(removed);
                    Save();
                    break;
                default:
                    throw new ClientFault($"Server did not recognize the value of HTTP Header SOAPAction: {Ns}{method}.");
            }

            var response = new XElement(XName.Get(method + "Response", Ns));
            if (result != null)
            {
                response.Add(ToXml(method + "Result", result, typeName));
            }
            outs.ForEach(o => response.Add(ToXml(o.Name, o.Value, null)));
            return response;
        }

        private CatalogProduct Find(string sku) =>
            catalog.Products.FirstOrDefault(p => Same(p.ID, sku)) ?? throw new Exception($"Product '{sku}' was not found.");

        private (CatalogProduct Product, ProductImageInfo Image) FindImage(int imageId)
        {
            var product = catalog.Products.FirstOrDefault(p => p.Images.Any(i => i.ImageID == imageId)) ?? throw new Exception($"Image {imageId} was not found.");
            return (product, product.Images.First(i => i.ImageID == imageId));
        }

        /// <summary>
        /// Products whose SKU or name holds the text, in SKU order, narrowed by the saved search when one is named.
        /// The ...Info methods take the text as a SQL LIKE pattern (the program escapes '[' as "[[]" for them).
        /// The Core methods' renew (run the view again) needs nothing here: every search runs afresh.
        /// </summary>
        private List<CatalogProduct> Search(string text, bool likePattern, string settingName, int userId)
        {
            var view = string.IsNullOrEmpty(settingName) ? null
                : catalog.SavedSearches.FirstOrDefault(s => s.SearchName == settingName && s.UserId == userId) ?? throw new Exception($"Saved search '{settingName}' was not found.");
            var like = new Regex("^.*" + (likePattern ? LikeToRegex(text ?? "") : Regex.Escape(text ?? "")) + ".*$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            return catalog.Products
                .Where(p => like.IsMatch(p.ID) || like.IsMatch(p.ProductName ?? ""))
                .Where(p => view == null || Contains(p.ID, view.Text) || Contains(p.ProductName, view.Text))
                .OrderBy(p => p.ID, StringComparer.OrdinalIgnoreCase).ToList();
        }

        /// <summary>
        /// Stores the bytes as the image's file; when their format asks for another extension, the file is
        /// renamed (GetImageInfoDetails then tells the new name).
        /// </summary>
        private void UpdateImageBytes(int imageId, byte[] content, FileType type)
        {
            var (product, image) = FindImage(imageId);
            var format = SKCodec.Create(new MemoryStream(content))?.EncodedFormat;
            var extension = type == FileType.PDF ? ".pdf"
                : format == SKEncodedImageFormat.Jpeg ? ".jpg"
                : format != null ? "." + format.ToString().ToLowerInvariant() : throw new Exception("The content is not an image.");
            var oldName = image.FileName;
            var oldExtension = Path.GetExtension(oldName).ToLowerInvariant();
            var fits = oldExtension == extension || (oldExtension == ".jpeg" && extension == ".jpg");
            image.FileName = fits ? oldName : Path.ChangeExtension(oldName, extension);
            image.FileType = type;
            Directory.CreateDirectory(Path.GetDirectoryName(ImagePath(dataDir, product.ID, image.FileName)));
            File.WriteAllBytes(ImagePath(dataDir, product.ID, image.FileName), content);
            if (!fits)
            {
                File.Delete(ImagePath(dataDir, product.ID, oldName));
            }
            Save();
        }

        private void Save() => File.WriteAllText(Path.Combine(dataDir, "products.json"), JsonSerializer.Serialize(catalog, Json));

        /// <summary>
        /// Records the image (the call's &lt;image&gt;) for its product: a new one with the next free id when its
        /// ImageID is not above 0, else in place of the image with that id. Its file comes by UpdateImageBytes.
        /// </summary>
        private int SaveProductImage(XElement element)
        {
            var serializer = new XmlSerializer(typeof(ProductImageInfo), null, null, new XmlRootAttribute("image") { Namespace = Ns }, Ns);
            var image = (ProductImageInfo)serializer.Deserialize(element.CreateReader());
            if (image.ImageID > 0)
            {
                var (owner, old) = FindImage(image.ImageID);
                owner.Images[owner.Images.IndexOf(old)] = image;
            }
            else
            {
                image.ImageID = catalog.Products.SelectMany(p => p.Images).Max(i => (int?)i.ImageID).GetValueOrDefault() + 1;
                Find(image.ProductID).Images.Add(image);
            }
            Save();
            return image.ImageID;
        }
    }

    private static bool Same(string a, string b) => string.Equals(a, b, StringComparison.OrdinalIgnoreCase);

    private static bool Contains(string value, string part) => value != null && value.Contains(part ?? "", StringComparison.OrdinalIgnoreCase);

    /// <summary>
    /// SQL LIKE: % any text, _ any character, [abc] one of these characters; the rest literal.
    /// </summary>
    private static string LikeToRegex(string pattern)
    {
        var regex = new StringBuilder();
        for (var i = 0; i < pattern.Length; i++)
        {
            var close = pattern[i] == '[' ? pattern.IndexOf(']', i + 2) : -1;
            if (close > 0)
            {
                var set = pattern.Substring(i + 1, close - i - 1);
                regex.Append(set[0] == '^' ? "[^" : "[").Append(string.Concat(set.TrimStart('^').Select(c => $"\\u{(int)c:X4}"))).Append(']');
                i = close;
            }
            else
            {
                regex.Append(pattern[i] == '%' ? ".*" : pattern[i] == '_' ? "." : Regex.Escape(pattern[i].ToString()));
            }
        }
        return regex.ToString();
    }

    /// <summary>
    /// The resolution a JPEG (JFIF header) or PNG (pHYs chunk) file states, else 96 dpi.
    /// </summary>
    private static float[] Dpi(byte[] b)
    {
        if (b.Length > 18 && b[0] == 0xFF && b[1] == 0xD8 && Encoding.ASCII.GetString(b, 6, 4) == "JFIF" && b[13] is 1 or 2)
        {
            var perInch = b[13] == 2 ? 2.54f : 1f;
            return [(b[14] << 8 | b[15]) * perInch, (b[16] << 8 | b[17]) * perInch];
        }
        var phys = b.AsSpan().IndexOf("pHYs"u8);
        if (b.Length > 8 && b[1] == 'P' && b[2] == 'N' && b[3] == 'G' && phys > 0 && b.Length > phys + 12 && b[phys + 12] == 1)
        {
            return [MathF.Round(System.Buffers.Binary.BinaryPrimitives.ReadInt32BigEndian(b.AsSpan(phys + 4)) * 0.0254f),
                    MathF.Round(System.Buffers.Binary.BinaryPrimitives.ReadInt32BigEndian(b.AsSpan(phys + 8)) * 0.0254f)];
        }
        return [96f, 96f];
    }
}

/// <summary>
/// A user of data/rts-users.json as this service sees it: "userId", "companyId" and, for a second factor,
/// "twoFactor" (e.g. "email") beside what the token service reads.
/// </summary>
public record ServiceUser(string Team, string UserName, string Password, int UserId, int CompanyId, string TwoFactor);

/// <summary>
/// data/products.json.
/// </summary>
public class Catalog
{
    public int ClientId { get; set; }
    public bool SupportsKits { get; set; }
    public bool SupportsCompanyImages { get; set; }
    public List<Company> Companies { get; set; } = [];
    public List<SavedSearch> SavedSearches { get; set; } = [];
    public List<CatalogProduct> Products { get; set; } = [];
}

public record Company(int Id, string Name);

/// <summary>
/// A saved search ("view") of a user: it narrows a search to products whose SKU or name holds Text.
/// </summary>
public record SavedSearch(string SearchName, int UserId, string Text);

public record KitEntry(string Type, string Id);

public class CatalogProduct
{
    public string ID { get; set; }
    public string ProductName { get; set; }
    public string ManufacturerSKU { get; set; }
    public string UPC { get; set; }
    public decimal ListPrice { get; set; }
    public string ShortDescription { get; set; }
    public string LongDescription { get; set; }

    public List<ProductImageInfo> Images { get; set; } = [];
    public List<KitEntry> KitItems { get; set; } = [];
}

// The types on the wire (XmlSerializer forms, namespace http://api.evnolia.com/); the proxy in
// 002_ImageBridge/src/SCOrdersWebService/SCService.vb declares the same names and members.

public enum FileType { Image, PDF }

public class ImageSizeInfo
{
    public int Width { get; set; }
    public int Height { get; set; }
    public float DpiX { get; set; }
    public float DpiY { get; set; }
}

/// <summary>
/// An image of a product and its roles (also sent as ProductImage by ListProductImages and GetImageDetails).
/// </summary>
public class ProductImageInfo
{
    public int ImageID { get; set; }
    [JsonIgnore] public string ProductID { get; set; }
    public string FileName { get; set; }
    public string OriginalFileName { get; set; }
    public FileType FileType { get; set; }
    public bool IsDefault { get; set; }
    public bool IsMainDescriptionImage { get; set; }
    public bool IsSupplementImage { get; set; }
    public int SupplementImageOrder { get; set; }
}

public class KitInfo
{
    public KitItemInfo[] Items { get; set; }
}

public class KitItemInfo
{
    public string Type { get; set; }
    public string FriendyName { get; set; }
    public string ID { get; set; }
    public ProductImageInfo[] Images { get; set; }
}

/// <summary>
/// A search hit (also sent as Product by Get10Products and Get10ProductsCore).
/// </summary>
public class ProductInfo
{
    public string ID { get; set; }
    public string ProductName { get; set; }
    public string ManufacturerSKU { get; set; }
    public string UPC { get; set; }
}

public class ProductEditInfo
{
    public string ID { get; set; }
    public string ProductName { get; set; }
    public decimal ListPrice { get; set; }
    public string ShortDescription { get; set; }
    public string LongDescription { get; set; }
}

public class UserInfo
{
    public int UserID { get; set; }
    public int ClientID { get; set; }
    public int CompanyID { get; set; }
    public CompanyDictionary Companies { get; set; }
    public bool SupportsKits { get; set; }
    public bool SupportsCompanyImages { get; set; }
    public bool MFARequired { get; set; }
    public string MFAMode { get; set; }
}

/// <summary>
/// Company ids and names as parallel arrays.
/// </summary>
public class CompanyDictionary
{
    public int[] Keys { get; set; }
    public string[] Values { get; set; }
}
