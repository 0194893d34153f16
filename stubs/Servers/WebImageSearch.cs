// Stand-in for the web image searches ImageBridge reads (Google's custom search JSON, Flickr's and Bing's result pages): it searches data/web-images by keyword, pages, and serves the images.
using System.Net;
using Microsoft.AspNetCore.StaticFiles;

namespace Stubs.Servers;

public static class WebImageSearch
{
    /// <summary>
    /// Results on one Flickr page (ImageBridge shows 20 a page and fetches Flickr pages one after the other).
    /// </summary>
    public const int FlickrPageSize = 24;

    private static readonly FileExtensionContentTypeProvider Types = new();

    /// <summary>
    /// Maps the three searches (q = keywords, every word a part of the file name) and the images:
    /// /web-images/NAME (full size) and /web-images/th?id=NAME (from web-images/thumbs).
    /// </summary>
    public static void MapWebImageSearch(this WebApplication app, string dataDir)
    {
        var folder = Path.Combine(dataDir, "web-images");

        // Google: JSON {"results": [{"url", "tbUrl"}]}, from the 0-based start, num of them.
        app.MapGet("/google/customsearch/v1element", (HttpRequest request, string q, int? start, int? num) =>
            Results.Json(new
            {
                results = Search(folder, q).Skip(start ?? 0).Take(num ?? 10)
                    .Select(name => new { url = FullUrl(request, name), tbUrl = ThumbUrl(request, name) }),
            }));

        // Flickr: one thumbnail <img> a line inside the ResultsThumbs div, then the total in the Results div.
        app.MapGet("/flickr/search/", (HttpRequest request, string q, int? page) =>
        {
            var found = Search(folder, q);
            var images = found.Skip((Math.Max(page ?? 1, 1) - 1) * FlickrPageSize).Take(FlickrPageSize)
                .Select(name => $"<img src=\"{ThumbUrl(request, name)}\" width=\"60\" height=\"45\" alt=\"{Title(name)}\" />\n");
            return Results.Content("<html><body>\n<div class=\"ResultsThumbs\" id=\"ResultsThumbsDiv\">\n" + string.Concat(images)
                + $"</div>\n<div class=\"Results\">({found.Count} results)</div>\n</body></html>\n", "text/html");
        });

        // Bing: one link a result whose m attribute holds {ms:..., turl:"thumbnail", imgurl:"image"}, HTML-encoded,
        // from the 1-based first, count of them.
        app.MapGet("/bing/images/async", (HttpRequest request, string q, int? first, int? count) =>
        {
            var items = Search(folder, q).Skip(Math.Max(first ?? 1, 1) - 1).Take(count ?? 35).Select(name =>
            {
                var m = $"{{ms:\"images\",turl:\"{ThumbUrl(request, name)}\",imgurl:\"{FullUrl(request, name)}\",t:\"{Title(name)}\"}}";
                return $"<div class=\"imgpt\"><a class=\"iusc\" m=\"{WebUtility.HtmlEncode(m)}\" href=\"{FullUrl(request, name)}\">"
                    + $"<img class=\"mimg\" src=\"{WebUtility.HtmlEncode(ThumbUrl(request, name))}\" alt=\"{Title(name)}\" /></a></div>\n";
            });
            return Results.Content("<div class=\"dgControl\">\n" + string.Concat(items) + "</div>\n", "text/html");
        });

        app.MapGet("/web-images/th", (string id) => Image(Path.Combine(folder, "thumbs"), id));
        app.MapGet("/web-images/{name}", (string name) => Image(folder, name));
    }

    /// <summary>
    /// The image files of the folder whose names (without extension) hold every word of q, by name.
    /// </summary>
    public static List<string> Search(string folder, string q)
    {
        var words = (q ?? "").Split(' ', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries);
        return Directory.GetFiles(folder).Select(Path.GetFileName)
            .Where(name => Types.TryGetContentType(name, out var type) && type.StartsWith("image/"))
            .Where(name => words.All(word => Path.GetFileNameWithoutExtension(name).Contains(word, StringComparison.OrdinalIgnoreCase)))
            .OrderBy(name => name, StringComparer.OrdinalIgnoreCase)
            .ToList();
    }

    private static IResult Image(string folder, string name)
    {
        // Only a plain file name of the folder names an image (nothing before or after it).
        var path = Path.Combine(folder, name ?? "");
        return name == Path.GetFileName(name) && File.Exists(path) && Types.TryGetContentType(path, out var type)
            ? Results.File(path, type) : Results.NotFound();
    }

    private static string Origin(HttpRequest request) => $"{request.Scheme}://{request.Host}";

    private static string FullUrl(HttpRequest request, string name) => $"{Origin(request)}/web-images/{Uri.EscapeDataString(name)}";

    private static string ThumbUrl(HttpRequest request, string name) => $"{Origin(request)}/web-images/th?id={Uri.EscapeDataString(name)}";

    private static string Title(string name) => WebUtility.HtmlEncode(Path.GetFileNameWithoutExtension(name).Replace('-', ' '));
}
