/// <summary>010 MyLibrary: MessageDisplay.Echo shows its text in a message box.</summary>
public static class Part010
{
    public static void Run()
    {
        new MyLibrary.MessageDisplay().Echo("Hello from MyLibrary");
    }
}
