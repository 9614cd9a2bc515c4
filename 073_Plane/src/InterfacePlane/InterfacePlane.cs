namespace Plane.InterfacePlane
{
  /// <summary>
  /// Static abstract virtual base in languages that support such constructs.
  /// </summary>
  /// <remarks>
  /// Interfaces serve as the Tail class on this level in languages that do not support
  /// static abstract virtual base classes: Delphi-Pascal, Visual Basic, C#.
  /// </remarks>
  public interface Plane
  {
    /// <summary>
    /// Aircraft's unique identifier.
    /// </summary>
    string TailNumber { get; set; }
  }
  /// <summary>
  /// Land plane with one engine - Interface implementation.
  /// </summary>
  /// <remarks>Static polymorphism denotes the correctness of this variant.</remarks>
  public class SingleEngineLand : Plane
  {

    /// <summary>
    /// A null assignment is stored and returned unchanged.
    /// </summary>
    private string FTailNumber;
    /// <summary>
    /// Implicit interface implementation, so it must stay public; the interface fixes only the
    /// signature, not the storage.
    /// </summary>
    public string TailNumber
    {
      get { return FTailNumber; }
      set { FTailNumber = value; }
    }
  }
}
