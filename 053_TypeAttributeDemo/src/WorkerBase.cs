/*
 * Abstract base class whose subclasses must implement the parameterless void MyMethod.
 */
namespace TypeAttributeDemo {
    
    public abstract class WorkerBase {
        
        public abstract void MyMethod();
    }
}
