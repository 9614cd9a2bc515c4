/*
 * Exposes one static helper that sums two doubles.
 */
namespace CSharpLibrary
{
    public class MyMath
    {
        /// <summary>
        /// Overflow gives infinity, and any NaN operand gives NaN.
        /// </summary>
        public static double Add(double lhs, double rhs) => lhs + rhs;
    }
}
