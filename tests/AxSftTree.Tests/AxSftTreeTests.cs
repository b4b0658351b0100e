using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace AxSftTree.Tests
{
    public class AxSftTreeTests
    {
        static AxSftTree Tree(Form form)
        {
            var tree = new AxSftTree();
            ((System.ComponentModel.ISupportInitialize)tree).BeginInit();
            tree.Location = new System.Drawing.Point(0, 0);
            tree.Size = new System.Drawing.Size(300, 200);
            tree.OcxState = null;
            form.Controls.Add(tree);
            ((System.ComponentModel.ISupportInitialize)tree).EndInit();
            return tree;
        }

        [Fact]
        public void LevelsMakeParentsAndDependents()
        {
            using (var form = new Form())
            {
                var tree = Tree(form);
                foreach (var (text, level) in new[] { ("Form1", 0), ("Button1", 1), ("Text", 2), ("Label1", 1), ("Form2", 0) })
                    tree.set_ItemLevel(tree.AddItem(text), (short)level);
                Assert.Equal(5, tree.ListCount);
                Assert.Equal(0, tree.Ctlget_Parent(3));
                Assert.Equal(1, tree.Ctlget_Parent(2));
                Assert.Equal(-1, tree.Ctlget_Parent(4));
                Assert.Equal(2, tree.get_DependentCount(0, 0));
                Assert.Equal(3, tree.get_DependentCount(0, 1));
                Assert.Equal(3, tree.get_NextSibling(1));
                Assert.Equal(3, tree.get_LastDependent(0));
            }
        }

        [Fact]
        public void EditRaisesAfterEditAndCancelKeepsOldText()
        {
            using (var form = new Form())
            {
                var tree = Tree(form);
                form.Show();
                int i = tree.AddItem("name");
                tree.set_CellText(i, 1, "old");
                Assert.Equal("old", tree.get_CellText(i, 1));
                string seen = null;
                bool cancel = true;
                tree.AfterEdit += (s, e) => { seen = e.newString; e.cancel = cancel; };
                var editor = tree.Controls[0].Controls.OfType<TextBox>().Single();

                tree.StartEdit(i, 1);
                editor.Text = "new";
                Assert.True(tree.EndEdit(true));
                Assert.Equal("new", seen);
                Assert.Equal("old", tree.get_CellText(i, 1));

                cancel = false;
                tree.StartEdit(i, 1);
                editor.Text = "newer";
                tree.EndEdit(true);
                Assert.Equal("newer", tree.get_CellText(i, 1));
            }
        }
    }
}
