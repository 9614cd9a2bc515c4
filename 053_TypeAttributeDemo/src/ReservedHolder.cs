/*
 * Declares an empty class; its only members are the implicit parameterless constructor and those
 * inherited from object.
 */
namespace TypeAttributeDemo {
    
    public class ReservedHolder {
    }
}
