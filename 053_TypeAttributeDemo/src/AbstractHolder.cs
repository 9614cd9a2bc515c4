/*
 * Declares an empty abstract class with no members, so it cannot be instantiated directly.
 */
namespace TypeAttributeDemo {
    
    public abstract class AbstractHolder {
    }
}
