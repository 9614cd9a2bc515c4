/*
 * Declares an empty concrete class with no members beyond the implicit default constructor.
 */
namespace TypeAttributeDemo {
    
    public class BareHolder {
    }
}
