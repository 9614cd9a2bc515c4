namespace Plane.ClassPlane
{
  /// <summary>
  /// Static abstract virtual base in languages that support such constructs.
  /// </summary>
  /// <remarks>
  /// Pure virtual class serves as the Tail class on this level in languages 
  /// that do not support static abstract virtual base classes: C++, C#, Delphi-Pascal, Visual Basic.
  /// </remarks>
  public abstract class Plane
  {
    /// <summary>
    /// Aircraft's unique identifier.
    /// </summary>
    public abstract string TailNumber { get; set; }
    /// <summary>
    /// Launch a propeller, jets, startup a turboprop engines.
    /// </summary>
    public abstract void Start();
    ///<summary>Humble object.</summary>
    public void WriteTailNumber()
    {
      // TailNumber dispatches virtually. For MultiEngineLand its getter writes the type name
      // before this line writes the number.
      System.Diagnostics.Debug.WriteLine(TailNumber);
    }
  }
  /// <summary>
  /// Land plane with one engine - Dynamically Polymorphic Class.
  /// </summary>
  public sealed class SingleEngineLand : Plane
  {
    private string FTailNumber;
    public override string TailNumber
    {
      get { return FTailNumber; }
      set { FTailNumber = value; }
    }

    /// <summary>
    /// Reads the field directly and bypasses the TailNumber property.
    /// </summary>
    public string TailName()
    {
      return FTailNumber;
    }

    /// <summary>
    /// 'new' hides the base method rather than overriding it, so which version runs depends on the
    /// variable's declared type.
    /// </summary>
    public new void WriteTailNumber()
    {
      base.WriteTailNumber();
      System.Diagnostics.Debug.WriteLine("SingleEngineLand.WriteTailNumber");
    }

    public override void Start()
    {
    }

  }
  /// <summary>
  /// Land plane with two engines - Dynamically Polymorphic Class.
  /// </summary>
  public sealed class MultiEngineLand : Plane
  {
    private string FTailNumber;
    public override string TailNumber
    {
      get
      {
        // Every read of TailNumber writes "MultiEngineLand" to the debug output.
        System.Diagnostics.Debug.WriteLine(GetType().Name);
        return FTailNumber;
      }
      set { FTailNumber = value; }
    }
    public override void Start()
    {
    }
  }
}
