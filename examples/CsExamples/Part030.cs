using ClassLibrary;

/// <summary>030 ClassLibrary: the public calls, each showing a message box (FriendClass is internal to the library).</summary>
public static class Part030
{
    public static void Run()
    {
        PublicClass.PublicMethod();
        HasProtectedFriend.Caller();
    }
}
