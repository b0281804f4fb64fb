/*
 * When loaded, the form moves itself to the top-left of the screen and runs LoadGrid. LoadGrid
 * labels and locks the first three grid columns when they exist, then runs a fixed query joining
 * completed drug and alcohol tests to drivers and their profile maps.
 */
using System;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GUI
{
    public partial class DrugTestingQueriess
    {
        /// <summary>
        /// Load is hooked before InitializeComponent, and LoadGrid runs only once the grid control
        /// exists.
        /// </summary>
        public DrugTestingQueriess()
        {
            Load += DrugTestingQueriess_Load;
            InitializeComponent();
        }

        private void DrugTestingQueriess_Load(object sender, EventArgs e)
        {
            this.Top = 0;
            this.Left = 0;

            LoadGrid();
        }

        public void LoadGrid()
        {
            try
            {
                // Column settings are applied only when the grid already has at least three
                // columns. With fewer, the block is skipped rather than indexing past the end.
                if (dgItems.Columns.Count >= 3)
                {
                dgItems.Columns[0].HeaderText = "ProFileId";
                dgItems.Columns[0].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgItems.Columns[0].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                dgItems.Columns[0].ReadOnly = true;

                dgItems.Columns[1].HeaderText = "DriversTested";
                dgItems.Columns[1].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgItems.Columns[1].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                dgItems.Columns[1].ReadOnly = true;

                dgItems.Columns[2].HeaderText = "Factor";
                dgItems.Columns[2].SortMode = DataGridViewColumnSortMode.NotSortable;
                dgItems.Columns[2].DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft;
                dgItems.Columns[2].ReadOnly = true;
                }

                // The using block closes the connection when it ends, including when the query
                // throws.
                using (SqlConnection conMaster = new SqlConnection(Logic.Database.ConnectionString))
                {
                    conMaster.Open();
                    // Selects distinct rows for completed tests of TestTypeID 3 in a fixed window,
                    // with each driver's ProfileId. It keeps drivers whose PreQual is 0 or NULL,
                    // plus those hired on or after a fixed cutoff.
                    string sql1 = "SELECT DISTINCT [DrugAlcoholTest].[DriverID] \r\n\t\t,[DrugAlcoholTest].[ID]\r\n      ,[DrugAlcoholTest].[ContractID]\r\n      ,[TestDate]\r\n      ,[TestTypeID]\r\n\t  ,driverProfileMap.ProfileId\r\n  FROM [OBDAVIO_Software].[dbo].[DrugAlcoholTest]\r\n  INNER JOIN Driver on Driver.Id = DrugAlcoholTest.DriverId\r\n  inner join driverProfileMap on [DrugAlcoholTest].DriverId = DriverProfileMap.DriverId\r\n  where testdate between '2020-01-01 00:00:00.000' and '2020-12-14 00:00:00.000' and TestTypeID = 3 \r\n  AND (ISNULL(Driver.PreQual,0)=0 OR Driver.HireDate>='2020-12-01 00:00:00.000')  and Completed = 1";

                    SqlCommand com1 = new SqlCommand(sql1, conMaster);
                    SqlDataReader r1 = com1.ExecuteReader();

                    while (r1.Read())
                    {
                    }
                }
            }
            catch (Exception ex)
            {
                // Any error from column setup or the query is shown as its message, and the form
                // stays open.
                MessageBox.Show(ex.Message);
            }
        }
    }
}
