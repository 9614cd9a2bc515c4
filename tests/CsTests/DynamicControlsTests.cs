using System.Net;
using Xunit;

/// <summary>
/// WebForm1 fills its drop-down from a Jet database through OleDb, which Mono does not implement:
/// the page serves up to that call, made from its own Page_Load.
/// </summary>
public class DynamicControlsTests : IClassFixture<DynamicControlsTests.Server>
{
    public class Server : WebServer { public Server() : base("042_DynamicControls", 8042) { } }

    private readonly Server web;

    public DynamicControlsTests(Server web) { this.web = web; }

    [Fact]
    public void WebForm1RunsUpToItsOleDbCall()
    {
        var answer = web.Send("WebForm1.aspx");
        Assert.Equal(HttpStatusCode.InternalServerError, answer.Status);
        Assert.Contains("OleDb is not implemented", answer.Body);
        Assert.Contains("DynamicControls.WebForm1.CreateAndBind", answer.Body);
    }
}
