/*
 * Defines an attribute recording a help location, fixed at construction and read-only afterwards,
 * plus an optional topic that callers may set.
 */
using System;
using Microsoft.VisualBasic;

namespace MyHelpAttribute
{
    /// <summary>
    /// Clearing the GenericParameter bit from All lets the attribute go on every target except
    /// generic type parameters.
    /// </summary>
    [AttributeUsage(AttributeTargets.All & ~AttributeTargets.GenericParameter)]
    public class HelpAttribute : Attribute
    {
        string FUrn;
        public string Urn
        {
            get
            {
                return FUrn;
            }
        }

        public string Topic;

        public HelpAttribute(string AUrn = "http://www.helpsite.example")
        {
            FUrn = AUrn;
        }
    }
}
