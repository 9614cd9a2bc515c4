using System;
using System.IO;
using ADODB;
using Xunit;

/// <summary>The Recordset rules that part 035's Factory button rests on, on a database of its own.</summary>
public class ADODBTests : IDisposable
{
    private readonly string m_Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "adodb-" + Guid.NewGuid())).FullName;

    public ADODBTests()
    {
        File.WriteAllText(Path.Combine(m_Dir, "Options.sql"), "CREATE TABLE Options (Key TEXT, Value TEXT);");
    }

    public void Dispose()
    {
        Directory.Delete(m_Dir, true);
    }

    private Connection Open()
    {
        Connection c = new Connection();
        c.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + m_Dir + "\\Options.mdb";
        c.Open();
        return c;
    }

    private static Recordset Options(Connection c)
    {
        Recordset r = new Recordset();
        r.Open("Options", c, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic);
        return r;
    }

    private static void AddOption(Recordset r)
    {
        r.AddNew();
        r.Fields["Key"].Value = "LastFileName";
        r.Fields["Value"].Value = "file.txt";
    }

    [Fact]
    public void UpdateWritesTheNewRowThatAnotherConnectionReadsByFieldName()
    {
        Connection c = Open();
        Recordset r = Options(c);
        AddOption(r);
        r.Update();
        r.Close();
        c.Close();

        c = Open();
        r = new Recordset();
        r.Open("Options", c);
        Assert.Equal("LastFileName", r.Fields["Key"].Value);
        Assert.Equal("file.txt", r.Fields["Value"].Value);
        c.Close();
    }

    [Fact]
    public void CloseWithoutUpdateDropsTheNewRow()
    {
        Connection c = Open();
        Recordset r = Options(c);
        AddOption(r);
        r.Close();

        r = Options(c);
        Assert.Throws<InvalidOperationException>(() => r.Fields["Key"].Value);
        c.Close();
    }

    [Fact]
    public void TheDefaultReadOnlyLockRefusesAddNew()
    {
        Connection c = Open();
        Recordset r = new Recordset();
        r.Open("Options", c);
        Assert.Throws<InvalidOperationException>(() => r.AddNew());
        c.Close();
    }

    [Fact]
    public void AFieldNameTheTableLacksIsRefused()
    {
        Connection c = Open();
        Recordset r = Options(c);
        r.AddNew();
        Assert.Throws<IndexOutOfRangeException>(() => r.Fields["LastFileName"]);
        c.Close();
    }

    [Fact]
    public void ClosedRecordsetsAndConnectionsCanNotBeUsed()
    {
        Connection c = Open();
        Recordset r = Options(c);
        r.Close();
        Assert.Throws<InvalidOperationException>(() => r.Fields);
        c.Close();
        // 035's AddOption closes its caller's connection: no recordset opens on it afterwards.
        Assert.Throws<InvalidOperationException>(() => Options(c));
    }
}
