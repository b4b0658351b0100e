// Stand-in for Microsoft.VisualStudio.VCCodeModel, Visual C++'s code model (not served by any
// package): the two types and the members the add-in calls only.
namespace Microsoft.VisualStudio.VCCodeModel
{
    public interface VCCodeClass
    {
        string Name { get; }
        EnvDTE.TextPoint StartPoint { get; }
        EnvDTE.TextPoint EndPoint { get; }
        EnvDTE.CodeElements Members { get; }
        bool IsDerivedFrom(string fullName);
    }

    public interface VCCodeNamespace
    {
        EnvDTE.CodeElements Members { get; }
    }
}
