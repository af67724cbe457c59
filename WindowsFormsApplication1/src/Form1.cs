/*
 * Lets the user build a table of input-to-output points, keeps each edited value inside the range
 * of the selected input type, and writes the table to a text file. button1_Click fills the grid
 * with the chosen number of rows, with the first output set to 4000 and the last to 20000.
 * CellClick puts those two endpoint outputs back if they were changed, and CellEndEdit clamps each
 * edited cell using the combo box's SelectedIndex. The combo box handler only changes labels and
 * column headers. saveFile reads the grid rows top to bottom into the export format.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.IO;

namespace WindowsFormsApplication1
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();

            // Changing SelectedIndex from -1 to 0 raises SelectedIndexChanged, so the label and
            // column headers get their first text here.
            comboBoxK121InputType.SelectedIndex = 0;


        }                                

        private void button1_Click(object sender, EventArgs e)
        {
            dataGridView1.Visible = true;
            // Clearing first means each click rebuilds the table from scratch; any earlier edits
            // are lost.
            dataGridView1.Rows.Clear();

            // The row count comes from the up-down control, which is limited to 2..50, so the
            // first and last rows are always different rows.
            for(int iCtr = 0; iCtr < numericUpDownPointNr.Value; iCtr++)
            {
                int index = dataGridView1.Rows.Add();

                // The first row's output is 4000 and the last row's is 20000, shaded red; middle
                // rows start at 0 in both columns.
                if (index == 0)
                {
                    dataGridView1.Rows[index].Cells[0].Value = 0;
                    dataGridView1.Rows[index].Cells[1].Value = 4000;
                    dataGridView1.Rows[index].Cells[1].Style.BackColor = Color.Red;

                }
                else if (index == numericUpDownPointNr.Value-1)
                {
                    dataGridView1.Rows[index].Cells[0].Value = 0;
                    dataGridView1.Rows[index].Cells[1].Value = 20000;
                    dataGridView1.Rows[index].Cells[1].Style.BackColor = Color.Red;

                }
                else
                {
                    dataGridView1.Rows[index].Cells[0].Value = 0;
                    dataGridView1.Rows[index].Cells[1].Value = 0;
                }


            }
        }

        private void dataGridView1_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Clicks on a header report an index of -1, and there is no cell to edit.
            if (e.RowIndex < 0 || e.ColumnIndex < 0)
                return;

            DataGridViewCell datacell = (dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex]);

            // Making the clicked cell current and calling BeginEdit(true) opens the editor on a
            // single click, with its text selected.
            dataGridView1.CurrentCell = datacell;

            dataGridView1.BeginEdit(true);

            // At most one endpoint is restored per click because of the returns. For example, if
            // row 0's output was edited to 5000, the next click on any cell sets it back to 4000.
            if (Convert.ToDouble(dataGridView1.Rows[0].Cells[1].Value) !=4000)
            {
                dataGridView1.Rows[0].Cells[1].Value = 4000;
                return;
            }
            if (Convert.ToDouble(dataGridView1.Rows[dataGridView1.Rows.Count - 1].Cells[1].Value) !=20000)
            {
                dataGridView1.Rows[dataGridView1.Rows.Count - 1].Cells[1].Value = 20000;
                return;
            }
        }

        private void dataGridView1_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            // Runs after an edit is committed; e.RowIndex and e.ColumnIndex identify the edited
            // cell.
            DataGridViewCell datacell = (dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex]);


            try
            {
                Convert.ToDouble(datacell.Value);
            }

            catch (Exception exx)
            {
                datacell.Value = 0;
                MessageBox.Show(String.Format("Uncorrect data: {0}", exx.Message), "ERROR");
            }



            // Input limits depend on the type: index 0 is ±24000, index 1 is ±150, any other is
            // ±30000. The output column is always held to 4000..20000. For example, with type 1 an
            // input of 200 becomes 150, and an output of 25000 becomes 20000.
            if (comboBoxK121InputType.SelectedIndex == 0)
            {

                if (e.ColumnIndex == 0)
                {
                    // Each branch returns after writing the clamped value, so no further check
                    // runs on that edit.
                    if (Convert.ToDouble(datacell.Value) > 24000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 24000;
                        return;
                    }

                    if (Convert.ToDouble(datacell.Value) < -24000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = -24000;
                        return;
                    }
                }
                else if (e.ColumnIndex == 1)
                {
                    if (Convert.ToDouble(datacell.Value) > 20000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 20000;
                        return;
                    }
                    if (Convert.ToDouble(datacell.Value) < 4000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 4000;
                        return;
                    }

                }
            }
            else if (comboBoxK121InputType.SelectedIndex == 1)
            {

                if (e.ColumnIndex == 0)
                {
                    if (Convert.ToDouble(datacell.Value) > 150.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 150;
                        return;
                    }

                    if (Convert.ToDouble(datacell.Value) < -150.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = -150;
                        return;
                    }
                }
                else if (e.ColumnIndex == 1)
                {
                    if (Convert.ToDouble(datacell.Value) > 20000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 20000;
                        return;
                    }
                    if (Convert.ToDouble(datacell.Value) < 4000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 4000;
                        return;
                    }

                }
            }
            else
            {
                if (e.ColumnIndex == 0)
                {
                    if (Convert.ToDouble(datacell.Value) > 30000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 30000;
                        return;
                    }

                    if (Convert.ToDouble(datacell.Value) < -30000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = -30000;
                        return;
                    }
                }
                else if (e.ColumnIndex == 1)
                {
                    if (Convert.ToDouble(datacell.Value) > 20000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 20000;
                        return;
                    }
                    if (Convert.ToDouble(datacell.Value) < 4000.0)
                    {
                        dataGridView1.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 4000;
                        return;
                    }

                }

            }
        }

        /// <summary>
        /// Only label and header text change here; values already in the grid are not re-clamped to
        /// the new range.
        /// </summary>
        private void comboBoxK121InputType_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (comboBoxK121InputType.SelectedIndex == 0)
            {
                labelInputPoints.Text = "Input available only for TDUNI/TXUNI";
                dataGridView1.Columns[0].HeaderText = "Input [uA] -24000/+24000";
                dataGridView1.Columns[1].HeaderText = "Output [uA] +4000/+20000";

            }
            else if (comboBoxK121InputType.SelectedIndex == 1)
            {
                labelInputPoints.Text = "TDUNI or TXUNI model";
                dataGridView1.Columns[0].HeaderText = "Input [mV] -150/+150";
                dataGridView1.Columns[1].HeaderText = "Output [uA] +4000/+20000";

            }
            else
            {
                labelInputPoints.Text = "Input available only for TDUNI";
                dataGridView1.Columns[0].HeaderText = "Input [mV] -30000/+30000";
                dataGridView1.Columns[1].HeaderText = "Output [uA] +4000/+20000";

            }
        }

        private void button4_Click(object sender, EventArgs e)
        {
            SaveFileDialog sfd = new SaveFileDialog();
            sfd.Title = "Save curve As";
            sfd.Filter = "txt (*.txt)|*.txt";

            // Nothing is written if the dialog is cancelled.
            if (sfd.ShowDialog() == DialogResult.OK)
            {
                string filepath = sfd.FileName;

                // Any existing file at the chosen path is removed before saveFile writes it.
                if (File.Exists(filepath))
                    File.Delete(filepath);

                saveFile(filepath);
            }
        }

        public void saveFile(string f)
        {
            int rows; 

            List<string> list = new List<string>();
         
            // AllowUserToAddRows is false, so Rows.Count equals the number of points and the
            // header holds that count minus one.
            rows = dataGridView1.Rows.Count-1;
            // The first line is the count followed by ",1,0" and the second line is "1". For
            // example, three rows with inputs -100, 0, 100 and outputs 4000, 12000, 20000 produce
            // the lines "2,1,0", "1", "-100;4000;1", "0;12000;1", "100;20000;1".
            list.Add( Convert.ToString(rows) + ",1,0");
            list.Add("1");
         
            foreach (DataGridViewRow row in dataGridView1.Rows)
            {
                // Values are written in grid order, with no sorting.
                list.Add(Convert.ToString(row.Cells[0].Value) + ";" + Convert.ToString(row.Cells[1].Value) + ";1");
            }
     


            File.WriteAllLines(f, list.ToArray());

        }
    }
}
