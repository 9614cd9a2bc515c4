namespace MediaPlayer
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The player's COM class, which MediaPlayer extends: creating a MediaPlayer creates the player
    /// under this class id, and MediaPlayer's casts to COM interfaces query it.
    /// </summary>
    [ComImport, Guid("22D6F312-B0F6-11D0-94AB-0080C74C7E95"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("MediaPlayer._MediaPlayerEvents\0\0")]
    public class __MediaPlayer
    {
    }
}
