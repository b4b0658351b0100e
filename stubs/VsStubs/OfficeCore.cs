// Stand-in for the Microsoft.Office.Core command bar types that Visual Studio hands to an add-in
// (not served by any package): the members the add-in calls only.
using System.Collections;

namespace Microsoft.Office.Core
{
    public interface _CommandBars : IEnumerable
    {
        CommandBar this[object index] { get; }
    }

    public interface CommandBar
    {
        CommandBarControls Controls { get; }
    }

    public interface CommandBarControls : IEnumerable
    {
    }

    public interface CommandBarControl
    {
        string Caption { get; set; }
        bool Visible { get; set; }
    }
}
