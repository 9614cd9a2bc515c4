namespace Plane.NeedsPolymorphism
{
  public enum PlaneType { SingleEngineLand, MultiEngineLand };
  /// <summary>
  /// Land, 1 and 2 engines, conditional polymorphism..
  /// </summary>
  /// <remarks>
  /// Instance of this class needs to know all the hard solved intricasies 
  /// tp help the compiler deal with object lifetime, size, etc.
  /// </remarks>
  public class Plane
  {
    private PlaneType FType;
    public Plane(PlaneType Type) => FType = Type;
    public void Start()
    {
      // A new plane type needs both an enum member and a case here. Values without a case fall
      // through and do nothing, including casts outside the enum.
      switch (FType)
      {
        case PlaneType.SingleEngineLand: ;
        break;
        case PlaneType.MultiEngineLand: ;
        break;
      }
    }
  }
}
