/*
 * Drives one EC record of the 740 transfer from end to end. Record lays out a fixed-width line
 * from the X810EC columns, and ReadEC writes it to a temporary file and loads it back with
 * Tracont.FileAsciiToDs. Prepare builds a DoapTra740 and sets its private fields by reflection,
 * and QuaEC calls the private _QuaEC on the loaded row. The tests then read the 740_031 row it
 * writes and the 740_088 checklist row it marks. The last test calls the private _CheckCF_PI the
 * same way.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using Bridator.p740.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.p740.Base.Doap_Tra740;
using RALNELIA.p740.Base.Serv_PerSysTracont;

namespace TaxReturn.Tests
{
    /// <summary>
    /// The 740 transfer of the EC section: a record of the accounting file 740-EC read into
    /// dsTmpTraPF and written by DoapTra740 into the return's 740_031 row. The archive reads are
    /// replaced by the data sets put in the transfer's container beforehand, as the container
    /// hands back what it already holds for the current return.
    /// </summary>
    public class Tra740Tests
    {
        /// <summary>
        /// Private instance members: the fields Prepare sets and the methods the tests invoke.
        /// </summary>
        private const BindingFlags Priv = BindingFlags.NonPublic | BindingFlags.Instance;

        /// <summary>One fixed-width record of X810EC with the given values, blanks elsewhere.</summary>
        internal static string Record(DataTable dt, IDictionary<string, string> valori)
        {
            var sb = new StringBuilder();
            foreach (DataColumn dc in dt.Columns)
            {
                // Only columns with a positive length take part in the record, so its length is
                // the sum that the length test checks.
                int len = Tracont.LenCampo(dc);
                if (len <= 0) continue;
                string v = valori.TryGetValue(dc.ColumnName, out var s) ? s : "";
                // Text fields are left-aligned and padded on the right, all other types are
                // right-aligned, and a field with no value is all blanks.
                sb.Append(dc.DataType == typeof(string) ? v.PadRight(len) : v.PadLeft(len));
            }
            return sb.ToString();
        }

        internal static dsTmpTraPF ReadEC(IDictionary<string, string> valori)
        {
            var ds = new dsTmpTraPF();
            // A new Guid per call gives each record its own file.
            string file = Path.Combine(Path.GetTempPath(), "740-EC-" + Guid.NewGuid().ToString("N"));
            // Latin-1 stores each character in one byte, and the record ends with CR LF.
            File.WriteAllText(file, Record(ds.X810EC, valori) + "\r\n", Encoding.Latin1);
            // The file is deleted even when the read throws.
            try { Tracont.FileAsciiToDs(ds, file, ds.X810EC.TableName); }
            finally { File.Delete(file); }
            return ds;
        }

        /// <summary>
        /// Builds the rows the transfer would read for return 0001: a 740_001 registry row and a
        /// 740_088 checklist row under it. AcceptChanges leaves both unchanged before _QuaEC runs.
        /// </summary>
        private static (DoapTra740 d, ds740_031 ds031, dsAnagrafica740 ana) Prepare(dsTmpTraPF dsTmp)
        {
            var d = new DoapTra740();
            var ana = new dsAnagrafica740();
            var r001 = ana._740_001.New_740_001Row();
            // The code is 17 characters with a trailing blank, the width that _CheckCF_PI accepts
            // in the theory below.
            r001.KeyDic = "0001"; r001.Sys_NumArc = "001"; r001.KeyCodFis = "RSSMRA80A01H501U ";
            ana._740_001.Add_740_001Row(r001);
            var r088 = ana._740_088.New_740_088Row();
            r088.ChiavePadre = "0001"; r088.ChiaveCustom = "088"; r088.Sys_NumArc = "001";
            ana._740_088.Add_740_088Row(r088);
            ana.AcceptChanges();

            var ds031 = new ds740_031();
            // The container is primed for return 0001. The 740_031 data set is stored under its
            // name, and the name plus the return key is listed as loaded, so the transfer works on
            // this data set.
            var cont = (DSContainer)typeof(DoapTra740).GetField("_objDsContanier", Priv).GetValue(d);
            cont.DichCorr = "0001";
            cont.colContainer[ds031.DataSetName] = ds031;
            cont.lstRecIdx.Add(ds031.DataSetName + "0001");

            var eh = new TrasferimentiEventHandler { ColorId = new ColorId("CTB", "001", "0001", null) };
            typeof(DoapTra740).GetField("_objTrasferimentiEventHandler", Priv).SetValue(d, eh);
            // These fields hold what the transfer otherwise takes from its own reads: the loaded
            // record, the registry data set, and its current registry and checklist rows.
            typeof(DoapTra740).GetField("_dsTmpTraPF", Priv).SetValue(d, dsTmp);
            typeof(DoapTra740).GetField("dsAnagrafica740").SetValue(d, ana);
            typeof(DoapTra740).GetField("_drAnagragrafica740", Priv).SetValue(d, r001);
            typeof(DoapTra740).GetField("_drQuadriCompilati740", Priv).SetValue(d, r088);
            return (d, ds031, ana);
        }

        private static void QuaEC(DoapTra740 d, DataRow dr)
        {
            // Reflection wraps any exception thrown by _QuaEC, so the inner one is rethrown and a
            // test fails on the real error.
            try { typeof(DoapTra740).GetMethod("_QuaEC", Priv).Invoke(d, new object[] { dr }); }
            catch (TargetInvocationException e) { throw e.InnerException; }
        }

        [Fact]
        public void EC_record_is_written_into_the_return()
        {
            var dsTmp = ReadEC(new Dictionary<string, string>
            {
                ["X810_CodFis"] = "RSSMRA80A01H501U",
                ["X810_EC1_EccPreg"] = "1500",
                ["X810_EC1_Dec"] = "200",
                ["X810_EC9_Man"] = "75",
                ["X810_EC17_ValFis"] = "42",
            });
            var (d, ds031, ana) = Prepare(dsTmp);

            QuaEC(d, dsTmp.X810EC.Rows[0]);

            // A single row is added under return 0001, custom key 031, archive 001 and return
            // number 1, and each EC field takes the record's number.
            var row = Assert.Single(ds031._740_031.Rows.Cast<ds740_031._740_031Row>());
            Assert.Equal(new object[] { "0001", "031", "001", 1 }, new object[] { row.ChiavePadre, row.ChiaveCustom, row.Sys_NumArc, row.Sys_NumDic });
            Assert.Equal(new long[] { 1500, 200, 75, 42 }, new[] { row.EC1_EccPreg, row.EC1_Dec, row.EC9_Man, row.EC17_ValFis });
            // Sections I and II hold values: the section is marked as filled from accounting.
            Assert.Equal(2, row.TipoInsSezI);
            var r088 = ana._740_088[0];
            // The checklist is marked as computed, to be recalculated and transferred from
            // accounting, while the other two transfer answers stay blank.
            Assert.Equal(new[] { "X", "X", "X", " ", " " }, new[] { r088.CompRedditi, r088.Ricalcola740, r088.ChkLst_TraContYes, r088.ChkLst_TraContNo, r088.ChkLst_TraContUnNec });
            Assert.False(string.IsNullOrEmpty(r088.Var_DataContab));
        }

        [Fact]
        public void Empty_EC_record_adds_no_row_but_stamps_the_checklist_date()
        {
            var dsTmp = ReadEC(new Dictionary<string, string> { ["X810_CodFis"] = "RSSMRA80A01H501U" });
            var (d, ds031, ana) = Prepare(dsTmp);

            QuaEC(d, dsTmp.X810EC.Rows[0]);

            // With every EC field at zero, no 740_031 row is made and CompRedditi stays empty, yet
            // the accounting date is still set.
            Assert.Equal(0, ds031._740_031.Count);
            var r088 = ana._740_088[0];
            Assert.Equal("", r088.CompRedditi);
            Assert.False(string.IsNullOrEmpty(r088.Var_DataContab));
        }

        [Fact]
        public void Section_I_is_marked_from_its_first_field()
        {
            // The sections are given by the ordinal of their first and last field (EC1_EccPreg is
            // the 16th field of the record): a value in the first field of section I alone marks it.
            var dsTmp = ReadEC(new Dictionary<string, string> { ["X810_CodFis"] = "RSSMRA80A01H501U", ["X810_EC1_EccPreg"] = "7" });
            var (d, ds031, _) = Prepare(dsTmp);
            QuaEC(d, dsTmp.X810EC.Rows[0]);
            Assert.Equal(2, Assert.Single(ds031._740_031.Rows.Cast<ds740_031._740_031Row>()).TipoInsSezI);
        }

        [Fact]
        public void An_existing_EC_row_is_updated_not_added_and_keeps_its_prior_year_values()
        {
            var dsTmp = ReadEC(new Dictionary<string, string> { ["X810_CodFis"] = "RSSMRA80A01H501U", ["X810_EC1_EccPreg"] = "999", ["X810_EC1_Dec"] = "10" });
            var (d, ds031, _) = Prepare(dsTmp);
            var old = ds031._740_031.New_740_031Row();
            old.ChiavePadre = "0001"; old.ChiaveCustom = "031"; old.Sys_NumArc = "001"; old.Sys_NumDic = 1; old.EC1_EccPreg = 5;
            ds031._740_031.Add_740_031Row(old);
            // The existing row is accepted as unchanged, holding 5 in EC1_EccPreg.
            ds031.AcceptChanges();

            QuaEC(d, dsTmp.X810EC.Rows[0]);

            var row = Assert.Single(ds031._740_031.Rows.Cast<ds740_031._740_031Row>());
            // The stored 5 is kept over the record's 999, while EC1_Dec takes the record's 10.
            Assert.Equal(5, row.EC1_EccPreg);
            Assert.Equal(10, row.EC1_Dec);
        }

        [Fact]
        public void X810EC_record_length_is_the_sum_of_its_fields_and_reads_back_in_place()
        {
            var ds = new dsTmpTraPF();
            // RetLenTab must equal the sum of the column lengths that Record pads to.
            int somma = ds.X810EC.Columns.Cast<DataColumn>().Sum(Tracont.LenCampo);
            Assert.Equal(somma, ds.X810EC.RetLenTab);

            var dsTmp = ReadEC(new Dictionary<string, string>
            {
                ["X810_CodFis"] = "RSSMRA80A01H501U", ["X810_SubIns"] = "2", ["X810_ImpDal"] = "01012025",
                ["X810_Simulazione"] = "X", ["X810_TipoDich"] = "1", ["X810_EC17_ValFis"] = "123",
            });
            var r = Assert.Single(dsTmp.X810EC.Rows.Cast<dsTmpTraPF.X810ECRow>());
            Assert.Equal(ds.X810EC.RetLenTab, Record(ds.X810EC, new Dictionary<string, string>()).Length);
            Assert.Equal("RSSMRA80A01H501U", r.X810_CodFis);
            Assert.Equal("2", r.X810_SubIns);
            // The eight digits of ImpDal read back as a date and the X as true. The text fields
            // read back as written, and an untouched numeric field as zero.
            Assert.Equal(new DateTime(2025, 1, 1), r.X810_ImpDal);
            Assert.True(r.X810_Simulazione);
            Assert.Equal("1", r.X810_TipoDich);
            Assert.Equal(123m, r.X810_EC17_ValFis);
            Assert.Equal(0m, r.X810_EC1_Dec);
        }

        [Theory]
        [InlineData("RSSMRA80A01H501U ", true, 0)]   // tax code of 16
        [InlineData("01234567890      ", true, 0)]   // VAT number of 11
        [InlineData("0123456789012    ", false, 3)]  // a number of the wrong length
        [InlineData("RSSMRA80A01      ", false, 3)]  // a tax code of the wrong length
        [InlineData("RSSMRA80A01H501U", false, 3)]   // not 17 characters
        public void Tax_code_check(string cf, bool ok, int msg)
        {
            // The second parameter is passed by reference, so Invoke copies its final value back
            // into args[1], where the message number is read.
            var args = new object[] { cf, 0 };
            bool r = (bool)typeof(DoapTra740).GetMethod("_CheckCF_PI", Priv).Invoke(new DoapTra740(), args);
            Assert.Equal((ok, msg), (r, (int)args[1]));
        }
    }
}
