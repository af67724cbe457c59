/*
 * These tests drive Form1 through its controls, looked up by name, the way a user would: they pick
 * an input type, set a point count, click the create button, type into cells through the grid's
 * editor and raise cell clicks. Find, NewTable, Edit and Click are shared helpers. Each fact
 * builds and disposes its own form, so no state carries over between tests. Together they check
 * labels and headers, per-type clamping of edited values, the error path, restoring the end
 * outputs, and the lines saveFile writes.
 */
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using WindowsFormsApplication1;
using Xunit;

public class Form1Tests
{
    /// <summary>
    /// Searching all children reaches controls inside containers. Single throws if the name matches
    /// zero controls or more than one, so a renamed or duplicated control fails the test right
    /// here.
    /// </summary>
    static T Find<T>(Form form, string name) where T : Control
    {
        return (T)form.Controls.Find(name, true).Single();
    }

    // Starts the tool and creates a table of the given size, as the user does with the button.
    static DataGridView NewTable(Form1 form, int points)
    {
        // The form must be visible because PerformClick raises Click only when the button can be
        // selected, and a hidden button cannot.
        form.Show();
        Find<NumericUpDown>(form, "numericUpDownPointNr").Value = points;
        Find<Button>(form, "button1").PerformClick();
        return Find<DataGridView>(form, "dataGridView1");
    }

    /// <summary>
    /// Going through the grid's editor lets the form's parsing and clamping handlers run as they
    /// would for typed text. The returned value is the cell after commit, as those handlers left
    /// it.
    /// </summary>
    static object Edit(DataGridView grid, int row, int column, string text)
    {
        grid.CurrentCell = grid.Rows[row].Cells[column];
        // BeginEdit returns false for a cell that cannot be edited, and asserting here stops
        // EditingControl from being null on the next line.
        Assert.True(grid.BeginEdit(true));
        grid.EditingControl.Text = text;
        grid.EndEdit();
        return grid.Rows[row].Cells[column].Value;
    }

    // The grid raises CellClick for a mouse click in a cell.
    static void Click(DataGridView grid, int row, int column)
    {
        // OnCellClick is protected, so reflection is used to raise CellClick without a real mouse
        // event. Note that the event args take the column before the row.
        typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic | BindingFlags.Instance)
            .Invoke(grid, new object[] { new DataGridViewCellEventArgs(column, row) });
    }

    [Fact]
    public void Opens_on_the_current_input_type()
    {
        using (var form = new Form1())
        {
            Assert.Equal(0, Find<ComboBox>(form, "comboBoxK121InputType").SelectedIndex);
            Assert.Equal("Input available only for TDUNI/TXUNI", Find<Label>(form, "labelInputPoints").Text);
            Assert.Equal("Input [uA] -24000/+24000", Find<DataGridView>(form, "dataGridView1").Columns[0].HeaderText);
        }
    }

    [Fact]
    public void Choosing_an_input_type_relabels_the_label_and_headers()
    {
        using (var form = new Form1())
        {
            var type = Find<ComboBox>(form, "comboBoxK121InputType");
            var label = Find<Label>(form, "labelInputPoints");
            var grid = Find<DataGridView>(form, "dataGridView1");
            type.SelectedIndex = 1;
            Assert.Equal("TDUNI or TXUNI model", label.Text);
            Assert.Equal("Input [mV] -150/+150", grid.Columns[0].HeaderText);
            Assert.Equal("Output [uA] +4000/+20000", grid.Columns[1].HeaderText);
            type.SelectedIndex = 2;
            Assert.Equal("Input available only for TDUNI", label.Text);
            Assert.Equal("Input [mV] -30000/+30000", grid.Columns[0].HeaderText);
            Assert.Equal("Output [uA] +4000/+20000", grid.Columns[1].HeaderText);
        }
    }

    [Fact]
    public void Create_new_table_pins_the_end_outputs_in_red()
    {
        using (var form = new Form1())
        {
            // With 5 points, rows 0 and 4 are the ends and get outputs 4000 and 20000. Every other
            // cell starts at 0.
            var grid = NewTable(form, 5);
            Assert.True(grid.Visible);
            Assert.Equal(5, grid.Rows.Count);
            Assert.Equal(new object[] { 0, 4000 }, new[] { grid.Rows[0].Cells[0].Value, grid.Rows[0].Cells[1].Value });
            Assert.Equal(new object[] { 0, 20000 }, new[] { grid.Rows[4].Cells[0].Value, grid.Rows[4].Cells[1].Value });
            Assert.Equal(new object[] { 0, 0 }, new[] { grid.Rows[2].Cells[0].Value, grid.Rows[2].Cells[1].Value });
            Assert.Equal(Color.Red, grid.Rows[0].Cells[1].Style.BackColor);
            Assert.Equal(Color.Red, grid.Rows[4].Cells[1].Style.BackColor);
            Assert.NotEqual(Color.Red, grid.Rows[2].Cells[1].Style.BackColor);
        }
    }

    /// <summary>
    /// For each input type, limit+1 must clamp to limit, -limit-1 to -limit, and limit-1 must stay
    /// unchanged. For example, with type 1: 151 becomes 150, -151 becomes -150, and 149 is kept.
    /// Outputs clamp to 4000..20000 whatever the type.
    /// </summary>
    [Theory]
    [InlineData(0, 24000)]
    [InlineData(1, 150)]
    [InlineData(2, 30000)]
    public void Editing_clamps_input_to_the_type_and_output_to_4000_20000(int inputType, int limit)
    {
        using (var form = new Form1())
        {
            // The type is chosen before the table is created, so the clamping applies under that
            // type.
            Find<ComboBox>(form, "comboBoxK121InputType").SelectedIndex = inputType;
            var grid = NewTable(form, 3);
            Assert.Equal(limit, Edit(grid, 1, 0, (limit + 1).ToString()));
            Assert.Equal(-limit, Edit(grid, 1, 0, (-limit - 1).ToString()));
            Assert.Equal(limit - 1, Edit(grid, 1, 0, (limit - 1).ToString()));
            Assert.Equal(20000, Edit(grid, 1, 1, "20001"));
            Assert.Equal(4000, Edit(grid, 1, 1, "3999"));
            Assert.Equal(12000, Edit(grid, 1, 1, "12000"));
        }
    }

    [Fact]
    public void A_non_number_becomes_0_after_the_error_box()
    {
        using (var form = new Form1())
        {
            var grid = NewTable(form, 3);
            string caption = null;
            // EndEdit does not return while the modal error box is open. This timer ticks on that
            // box's message loop, reads its caption and closes it, and Stop keeps it from firing
            // again.
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f != form);
                if (box != null) { caption = box.Text; timer.Stop(); box.Close(); }
            };
            // Mono's grid keeps its editor open on text that is not an Int32, so the text goes
            // into the cell before the edit (see README).
            grid.Rows[1].Cells[0].Value = "abc";
            grid.CurrentCell = grid.Rows[1].Cells[0];
            grid.BeginEdit(true);
            timer.Start();
            grid.EndEdit();
            timer.Dispose();
            Assert.Equal("ERROR", caption);
            Assert.Equal(0, grid.Rows[1].Cells[0].Value);
        }
    }

    [Fact]
    public void A_click_in_the_grid_puts_back_one_edited_end_output()
    {
        using (var form = new Form1())
        {
            var grid = NewTable(form, 3);
            // Both end outputs are moved off their pinned values. Each click restores only one of
            // them: the first click puts back row 0 while row 2 stays at 15000, and the second
            // click puts back row 2.
            grid.Rows[0].Cells[1].Value = 5000;
            grid.Rows[2].Cells[1].Value = 15000;
            Click(grid, 1, 0);
            Assert.Equal(4000, grid.Rows[0].Cells[1].Value);
            Assert.Equal(15000, grid.Rows[2].Cells[1].Value);
            Click(grid, 1, 0);
            Assert.Equal(20000, grid.Rows[2].Cells[1].Value);
            // .NET keeps a fractional value typed into a cell as text (Mono refuses it, see README).
            grid.Rows[0].Cells[1].Value = "4000.5";
            Click(grid, 1, 0);
            Assert.Equal(4000, grid.Rows[0].Cells[1].Value);
        }
    }

    [Fact]
    public void SaveFile_writes_the_TXPROG_lines()
    {
        using (var form = new Form1())
        {
            var grid = NewTable(form, 3);
            Edit(grid, 1, 0, "-100");
            Edit(grid, 1, 1, "9000");
            // In the expected file, a header line "2,1,0" and a line "1" come first, then one
            // "input;output;1" line for each row in row order.
            string path = Path.GetTempFileName();
            form.saveFile(path);
            Assert.Equal(new[] { "2,1,0", "1", "0;4000;1", "-100;9000;1", "0;20000;1" }, File.ReadAllLines(path));
            File.Delete(path);
        }
    }
}
