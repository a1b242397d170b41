// Stand-in web server for the sites that WebBrowserAsync loads, which can't be reached here.
// It is reached through http_proxy: for http://HOST/PATH it serves the file ROOT/HOST/PATH
// (index.html for /), and 404 for what it doesn't hold.
// Usage: WebServer --urls http://127.0.0.1:PORT --root ROOT
var app = WebApplication.Create(args);
app.Run(context =>
{
    var path = context.Request.Path.Value.TrimEnd('/');
    var file = Path.Combine(app.Configuration["root"], context.Request.Host.Host + path);
    if (Directory.Exists(file))
        file = Path.Combine(file, "index.html");
    if (!File.Exists(file))
    {
        context.Response.StatusCode = 404;
        return Task.CompletedTask;
    }
    context.Response.ContentType = "text/html";
    return context.Response.SendFileAsync(file);
});
app.Run();
