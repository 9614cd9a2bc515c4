using System;
using MyHelpAttribute;

/// <summary>029 MyHelpAttribute: tags two classes with Help and reads the tags back by reflection.</summary>
public static class Part029
{
    [Help(Topic = "Getting started")]
    class DefaultSite { }

    [Help("http://docs.example/widgets", Topic = "Widgets")]
    class OwnSite { }

    public static void Run()
    {
        foreach (var type in new[] { typeof(DefaultSite), typeof(OwnSite) })
        {
            var help = (HelpAttribute)Attribute.GetCustomAttribute(type, typeof(HelpAttribute));
            Console.WriteLine("{0}: Urn {1}, Topic {2}", type.Name, help.Urn, help.Topic);
        }
    }
}
