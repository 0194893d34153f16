// Stand-in for a Magento 1 store's XML-RPC API (POST /magento/api/xmlrpc: login; call catalog_product.list/.info, catalog_product_attribute_media.list/.info/.remove/.create) and its product images (GET /magento/media/catalog/product/...).
using System.Collections.Concurrent;
using System.Globalization;
using System.Text.Json;
using System.Text.Json.Nodes;
using System.Text.RegularExpressions;
using System.Xml.Linq;
using Microsoft.AspNetCore.StaticFiles;

namespace Stubs.Servers;

public static class MagentoStore
{
    private const string MediaRoute = "/magento/media/catalog/product";

    /// <summary>
    /// Maps the XML-RPC endpoint and the image files, with the data in DIR/magento: catalog.json (apiUsers,
    /// products and their gallery images) and media/ (the image files under their gallery path, e.g. /b/l/x.jpg).
    /// </summary>
    public static void MapMagentoStore(this WebApplication app, string dataDir)
    {
        var store = new MagentoCatalog(Path.Combine(dataDir, "magento"));
        app.MapPost("/magento/api/xmlrpc", async (HttpRequest request) =>
        {
            var call = XDocument.Parse(await new StreamReader(request.Body).ReadToEndAsync()).Root;
            var args = call.Element("params")?.Elements("param").Select(p => Parse(p.Element("value"))).ToList() ?? new();
            XElement body;
            try
            {
                var answer = store.Answer(call.Element("methodName").Value.Trim(), args, $"{request.Scheme}://{request.Host}{MediaRoute}");
                body = new XElement("params", new XElement("param", Value(answer)));
            }
            catch (MagentoFault fault)
            {
                body = new XElement("fault", Value(new JsonObject { ["faultCode"] = fault.Code, ["faultString"] = fault.Message }));
            }
            return Results.Content("<?xml version=\"1.0\"?>" + new XElement("methodResponse", body).ToString(SaveOptions.DisableFormatting), "text/xml; charset=utf-8");
        });
        app.MapGet(MediaRoute + "/{**file}", (string file) =>
        {
            var path = Path.Combine(store.MediaDir, file);
            new FileExtensionContentTypeProvider().TryGetContentType(path, out var type);
            return File.Exists(path) ? Results.File(path, type ?? "application/octet-stream") : Results.NotFound();
        });
    }

    /// <summary>
    /// An XML-RPC value as JSON: struct to object, array to array, int/double/boolean/string (and base64 text) to values.
    /// </summary>
    private static JsonNode Parse(XElement value)
    {
        var typed = value.Elements().FirstOrDefault();
        return typed?.Name.LocalName switch
        {
            null => JsonValue.Create(value.Value),
            "int" or "i4" => JsonValue.Create(int.Parse(typed.Value.Trim(), CultureInfo.InvariantCulture)),
            "double" => JsonValue.Create(double.Parse(typed.Value.Trim(), CultureInfo.InvariantCulture)),
            "boolean" => JsonValue.Create(typed.Value.Trim() == "1"),
            "nil" => null,
            "array" => new JsonArray(typed.Element("data").Elements("value").Select(Parse).ToArray()),
            "struct" => new JsonObject(typed.Elements("member").Select(m =>
                KeyValuePair.Create(m.Element("name").Value, Parse(m.Element("value"))))),
            _ => JsonValue.Create(typed.Value),
        };
    }

    private static XElement Value(JsonNode node) => new("value", node switch
    {
        null => new XElement("nil"),
        JsonObject map => new XElement("struct", map.Select(m => new XElement("member", new XElement("name", m.Key), Value(m.Value)))),
        JsonArray items => new XElement("array", new XElement("data", items.Select(Value))),
        _ => node.GetValueKind() switch
        {
            JsonValueKind.True or JsonValueKind.False => new XElement("boolean", node.GetValue<bool>() ? "1" : "0"),
            JsonValueKind.Number when node.AsValue().TryGetValue<int>(out var i) => new XElement("int", i),
            JsonValueKind.Number => new XElement("double", node.GetValue<double>().ToString(CultureInfo.InvariantCulture)),
            _ => new XElement("string", node.ToString()),
        },
    });
}

/// <summary>
/// An XML-RPC fault with Magento's codes (2 access denied, 3 invalid api path, 5 session expired, 101-103 product/image errors).
/// </summary>
public class MagentoFault(int code, string message) : Exception(message)
{
    public int Code => code;
}

/// <summary>
/// The store: sessions in memory, the catalogue read from catalog.json on each call and written back when
/// an image is added or removed.
/// </summary>
public class MagentoCatalog(string dir)
{
    private readonly ConcurrentDictionary<string, string> sessions = new();
    private readonly object gate = new();

    public string MediaDir => Path.Combine(dir, "media");
    private string CatalogFile => Path.Combine(dir, "catalog.json");

    /// <summary>
    /// login(username, apiKey) gives a session id; call(sessionId, resourcePath, args) runs a resource.
    /// </summary>
    public JsonNode Answer(string method, List<JsonNode> args, string mediaUrl)
    {
        lock (gate)
        {
            var catalog = JsonNode.Parse(File.ReadAllText(CatalogFile));
            if (method == "login")
            {
                if (!catalog["apiUsers"].AsArray().Any(u => (string)u["username"] == Text(args, 0) && (string)u["apiKey"] == Text(args, 1)))
                {
                    throw new MagentoFault(2, "Access denied.");
                }
                var session = Guid.NewGuid().ToString("N");
                sessions[session] = Text(args, 0);
                return session;
            }
            if (method != "call")
            {
                throw new MagentoFault(3, $"Invalid api path: no method {method}.");
            }
            // Sessions live in memory for as long as the process runs and never time out here,
            // unlike Magento, whose API sessions expire after the configured timeout and then
            // answer fault 5.
            if (!sessions.ContainsKey(Text(args, 0) ?? ""))
            {
                throw new MagentoFault(5, "Session expired. Try to relogin.");
            }
            var callArgs = args.ElementAtOrDefault(2) as JsonArray ?? new JsonArray(args.ElementAtOrDefault(2)?.DeepClone());
            return Call(catalog, Text(args, 1), callArgs, mediaUrl);
        }
    }

    private JsonNode Call(JsonNode catalog, string resource, JsonArray args, string mediaUrl)
    {
        var products = catalog["products"].AsArray();
        if (resource == "catalog_product.list")
        {
            var filters = args.ElementAtOrDefault(0) as JsonObject ?? new JsonObject();
            // Each hit here carries only product_id, sku and name, while Magento's
            // catalog_product.list also gives set, type, category_ids and website_ids for each
            // product.
            return new JsonArray(products.Where(p => filters.All(f => Matches(p[f.Key]?.ToString(), f.Value)))
                .Select(p => new JsonObject { ["product_id"] = p["product_id"]?.DeepClone(), ["sku"] = p["sku"]?.DeepClone(), ["name"] = p["name"]?.DeepClone() })
                .ToArray<JsonNode>());
        }

        var id = args.ElementAtOrDefault(0)?.ToString();
        var product = products.FirstOrDefault(p => (string)p["product_id"] == id) ?? products.FirstOrDefault(p => (string)p["sku"] == id)
            ?? throw new MagentoFault(101, "Product not exists.");
        var images = product["images"].AsArray();
        var file = args.ElementAtOrDefault(1)?.ToString();
        var image = images.FirstOrDefault(i => (string)i["file"] == file);
        switch (resource)
        {
            case "catalog_product.info":
                var info = product.DeepClone().AsObject();
                info.Remove("images");
                return info;
            case "catalog_product_attribute_media.list":
                return new JsonArray(images.OrderBy(i => (int)i["position"]).Select(i => WithUrl(i, mediaUrl)).ToArray());
            case "catalog_product_attribute_media.info":
                return WithUrl(image ?? throw NoImage(), mediaUrl);
            case "catalog_product_attribute_media.remove":
                images.Remove(image ?? throw NoImage());
                File.Delete(MediaPath(file));
                Save(catalog);
                return true;
            case "catalog_product_attribute_media.create":
                var created = Create(images, args.ElementAtOrDefault(1) as JsonObject);
                Save(catalog);
                return created;
            default:
                throw new MagentoFault(3, $"Invalid api path: {resource}.");
        }
    }

    /// <summary>
    /// Writes the Base64 content as media/&lt;c1&gt;/&lt;c2&gt;/&lt;name&gt;.&lt;ext by mime&gt; (name from file.name, else "image";
    /// _1, _2 ... when taken), adds it to the gallery (its types leave the product's other images) and returns its path.
    /// </summary>
    private string Create(JsonArray images, JsonObject data)
    {
        var extension = (string)data?["file"]?["mime"] switch
        {
            "image/jpeg" => "jpg",
            "image/gif" => "gif",
            "image/png" => "png",
            _ => throw new MagentoFault(102, "Invalid image type."),
        };
        var name = (string)data["file"]["name"] is { Length: > 0 } given ? given : "image";
        var folder = $"/{name[0]}/{(name.Length > 1 ? name[1] : '_')}/".ToLowerInvariant();
        var file = $"{folder}{name}.{extension}";
        for (var n = 1; File.Exists(MediaPath(file)); n++)
        {
            file = $"{folder}{name}_{n}.{extension}";
        }
        Directory.CreateDirectory(Path.GetDirectoryName(MediaPath(file)));
        File.WriteAllBytes(MediaPath(file), Convert.FromBase64String((string)data["file"]["content"]));

        var types = (data["types"] as JsonArray)?.Select(t => t.ToString()).ToList() ?? new List<string>();
        foreach (var other in images)
        {
            other["types"] = new JsonArray(other["types"].AsArray().Select(t => t.ToString()).Except(types).Select(t => JsonValue.Create(t)).ToArray<JsonNode>());
        }
        images.Add(new JsonObject
        {
            ["file"] = file,
            ["label"] = data["label"]?.ToString() ?? "",
            ["position"] = int.TryParse(data["position"]?.ToString(), out var position) ? position : 0,
            ["exclude"] = data["exclude"]?.ToString() ?? "0",
            ["types"] = new JsonArray(types.Select(t => JsonValue.Create(t)).ToArray<JsonNode>()),
        });
        return file;
    }

    /// <summary>
    /// SQL LIKE (% any run, _ one character, case-insensitive) for {"like": pattern}, the only filter the program sends.
    /// </summary>
    private static bool Matches(string value, JsonNode filter)
    {
        // Only the "like" operator is accepted here: any other operator, or a plain value in place
        // of an object, fails with fault 101. Magento's list also takes eq, neq, in, nin, gt, lt
        // and the other collection operators, and reads a plain value as equality.
        var conditions = filter as JsonObject ?? throw new MagentoFault(101, "Invalid filters given.");
        return conditions.All(c => c.Key == "like"
            ? value != null && Regex.IsMatch(value, "^" + Regex.Escape(c.Value.ToString()).Replace("%", ".*").Replace("_", ".") + "$", RegexOptions.IgnoreCase | RegexOptions.Singleline)
            : throw new MagentoFault(101, $"Invalid filters given: {c.Key}."));
    }

    private static JsonNode WithUrl(JsonNode image, string mediaUrl)
    {
        var copy = image.DeepClone();
        copy["url"] = mediaUrl + (string)image["file"];
        return copy;
    }

    private static MagentoFault NoImage() => new(103, "Requested image not exists in product images' gallery.");

    private string MediaPath(string file) => Path.Combine(MediaDir, file.TrimStart('/'));

    private void Save(JsonNode catalog) => File.WriteAllText(CatalogFile, catalog.ToJsonString(new JsonSerializerOptions { WriteIndented = true }));

    private static string Text(List<JsonNode> args, int index) => args.ElementAtOrDefault(index)?.ToString();
}
