/*
 * Drives DoapTra750 from outside and reaches its private fields, and the private _CheckCF_PI, by
 * reflection. Tra750ArgumentsTests builds argument arrays with Argomenti and, after each run,
 * checks the drive, archive, source-folder and provenance fields that parsing filled in.
 * Tra750RulesTests covers the code-length rule, the filter string from ChiaveUnivoca run through
 * DataTable.Select, and Tracont reading fixed-width records into a typed temporary table.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using RALNELIA.obbedor.Base.Doap_Tra750;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

namespace Tra750.Tests
{
    /// <summary>
    /// The start of DoapTra750.Tra750 as 302 calls it: index 0 is the program, 1 the program drive,
    /// 2 the archive drive, 3 the source folder, 4 the archive, 5-8 dates, print and companion
    /// flags, 9 the user number and 10 where it is launched from. Here no drive holds a root setup,
    /// so every run stops right after reading its arguments, which is what these tests look at.
    /// </summary>
    public class Tra750ArgumentsTests
    {
        private static object Campo(DoapTra750 d, string nome)
        {
            // If a field has been renamed, GetField returns null and the test fails with a
            // NullReferenceException instead of a clear assertion message.
            return typeof(DoapTra750).GetField(nome, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(d);
        }

        /// <summary>
        /// Builds the nine required arguments. A user number is appended when either numUt or
        /// lndFrom is given (defaulting to "0"), so a launch origin always has a user slot in front
        /// of it. -ONLINE is inserted at index 2, right after the program drive.
        /// </summary>
        private static string[] Argomenti(string sorgente = @"C:\DATI\EXP", string numUt = null, string lndFrom = null, bool online = false)
        {
            var a = new[] { "Tra750.exe", @"P:\PRG", @"Q:\ARC", sorgente, "7", "01012024", "02012024", "0", "0" }.ToList();
            if (numUt != null || lndFrom != null) a.Add(numUt ?? "0");
            if (lndFrom != null) a.Add(lndFrom);
            if (online) a.Insert(2, "-ONLINE");
            return a.ToArray();
        }

        [Fact]
        public void Tra750_StopsWithoutRootSetup_AfterReadingItsArguments()
        {
            var d = new DoapTra750();
            Assert.False(d.Tra750(Argomenti()));
            Assert.Equal("P:", Campo(d, "_strDrvPrg750"));
            Assert.Equal("Q:", Campo(d, "_strDrvArc750"));
            Assert.Equal("7", Campo(d, "_strNumArc750"));
        }

        [Fact]
        public void Tra750_MissingParameters_ShowsTheMessageAndStops()
        {
            var d = new DoapTra750();
            // Take(8) drops the last flag, one short of the nine required, so parsing stops before
            // the program drive field is set.
            var pochi = Argomenti().Take(8).ToArray();
            Assert.False(d.Tra750(pochi));
            // MessageBox.Shown is shared by every test, so it is locked while searched in case
            // test classes run in parallel.
            lock (System.Windows.Forms.MessageBox.Shown)
                Assert.Contains("Non sono stati indicati tutti i parametri di lancio", System.Windows.Forms.MessageBox.Shown);
            Assert.Equal("", Campo(d, "_strDrvPrg750"));
        }

        [Fact]
        public void Tra750_OnlineFlag_IsDroppedAndDoesNotCountAsAParameter()
        {
            var d = new DoapTra750();
            var a = Argomenti(online: true);
            // Ten entries including the flag means nine real parameters once the flag is removed.
            Assert.Equal(10, a.Length);
            Assert.False(d.Tra750(a));
            Assert.Equal("Q:", Campo(d, "_strDrvArc750"));
            Assert.Equal("CTB_Quatelor", Campo(d, "_eProvenienza").ToString());

            var d2 = new DoapTra750();
            // Removing index 8 drops a real flag and leaves nine entries including -ONLINE. Only
            // eight real parameters remain, so the run stops before the archive drive is read.
            Assert.False(d2.Tra750(Argomenti(online: true).Where((s, i) => i != 8).ToArray()));
            Assert.Equal("", Campo(d2, "_strDrvArc750"));
        }

        /// <summary>
        /// The drive loses its colon, and a bare letter gets the path "\". A path with no drive
        /// gives "\" for both drive and path, and each ~ becomes a space.
        /// </summary>
        [Theory]
        [InlineData(@"C:\DATI\EXP", "C", @"\DATI\EXP")]
        [InlineData("C", "C", @"\")]
        [InlineData(@"\DATI", @"\", @"\")]
        [InlineData(@"C:\MIA~CARTELLA", "C", @"\MIA CARTELLA")]
        public void Tra750_SourceFolder_SplitsIntoDriveAndPath(string sorgente, string drive, string percorso)
        {
            var d = new DoapTra750();
            d.Tra750(Argomenti(sorgente));
            Assert.Equal(drive, Campo(d, "_strDCon"));
            Assert.Equal(percorso, Campo(d, "_strPCon"));
        }

        /// <summary>
        /// In these rows CTB_Terzi appears only when the user number is 0 or absent, the origin is
        /// 1 or absent, and there is no -ONLINE. Origin 2, -ONLINE or a nonzero user gives
        /// CTB_Quatelor.
        /// </summary>
        [Theory]
        [InlineData(null, null, false, "CTB_Terzi")]
        [InlineData("0", "1", false, "CTB_Terzi")]
        [InlineData("0", "2", false, "CTB_Quatelor")]
        [InlineData("0", "0", true, "CTB_Quatelor")]
        [InlineData("5", "1", false, "CTB_Quatelor")]
        [InlineData("5", null, false, "CTB_Quatelor")]
        public void Tra750_Provenance_FollowsLaunchAndUser(string numUt, string lndFrom, bool online, string attesa)
        {
            var d = new DoapTra750();
            d.Tra750(Argomenti(numUt: numUt, lndFrom: lndFrom, online: online));
            Assert.Equal(attesa, Campo(d, "_eProvenienza").ToString());
        }
    }

    public class Tra750RulesTests
    {
        private static bool CheckCF(string codice, out int msg)
        {
            var m = typeof(DoapTra750).GetMethod("_CheckCF_PI", BindingFlags.NonPublic | BindingFlags.Instance);
            object[] p = { codice, 0 };
            // Invoke writes the out parameter back into p, which is how the message number is read
            // after the call.
            bool ok = (bool)m.Invoke(new DoapTra750(), p);
            msg = (int)p[1];
            return ok;
        }

        [Theory]
        [InlineData("12345678901", true, 0)]
        [InlineData("RSSMRA80A01H501U", true, 0)]
        [InlineData("1234567890", false, 3)]
        [InlineData("RSSMRA80A01H501", false, 3)]
        [InlineData("", false, 0)]
        public void TaxCodeOrVatNumber_LengthDependsOnFirstCharacter(string codice, bool valido, int messaggio)
        {
            // Each code is padded to 16 characters and followed by one separator. Eleven digits or
            // sixteen characters pass, one character short gives message 3, and an all-blank code
            // fails with message 0.
            Assert.Equal(valido, CheckCF(codice.PadRight(16) + " ", out int msg));
            Assert.Equal(messaggio, msg);
        }

        [Fact]
        public void TaxCode_WithoutTheTrailingSeparator_IsRejected()
        {
            // The same valid code fails with message 3 when the 17th separator character is
            // missing.
            Assert.False(CheckCF("RSSMRA80A01H501U", out int msg));
            Assert.Equal(3, msg);
        }

        [Fact]
        public void UniqueKey_MatchesOnlyTheReturnWithTheSameKeyAndEmptyOtherColumns()
        {
            var dt = new DataTable();
            foreach (string c in new[] { "KeyCodFis", "CorrIntParz770", "IniPer", "FinPer", "Simulazione" }) dt.Columns.Add(c, typeof(string));
            foreach (string c in new[] { "ReddIrap", "TipoDich", "TipoDich_IRAP", "TipoDichCNM", "TipoDichSemp770", "PrgTipoDichCNM", "PrgTipoDichIrap", "PrgTipoDichRed" }) dt.Columns.Add(c, typeof(short));
            // The two rows differ only in TipoDich (2 and 3). ReddIrap is 0 and the other short
            // columns are null, which the filter has to treat as empty.
            dt.Rows.Add("RSSMRA80A01H501U ", null, "20230101", "20231231", " ", 0, 2);
            dt.Rows.Add("RSSMRA80A01H501U ", null, "20230101", "20231231", " ", 0, 3);
            var k = new ChiaveUnivoca { KeyCodFis = "RSSMRA80A01H501U ", IniPer = "20230101", FinPer = "20231231", Simulazione = " ", TipoDich = 3 };
            // GetQuery4Dataset builds a filter string for DataTable.Select, so only the row with
            // TipoDich 3 should come back.
            var trovate = dt.Select(k.GetQuery4Dataset());
            Assert.Single(trovate);
            Assert.Equal((short)3, trovate[0]["TipoDich"]);
        }

        [Fact]
        public void TransferFile_RecordIsReadIntoTheTemporaryTable_ColumnByColumn()
        {
            var ds = new dsTmpTraSP();
            var dt = ds.X801Anagra;
            // The record is RetLenTab characters wide and filled with spaces. Three columns are
            // then written at offsets found by adding up LenCampo over the columns in order.
            var rec = new char[dt.RetLenTab];
            Array.Fill(rec, ' ');
            int pos = 0;
            foreach (DataColumn dc in dt.Columns)
            {
                int len = Tracont.LenCampo(dc);
                string v = dc == dt.X801_CodFisColumn ? "RSSMRA80A01H501U" : dc == dt.X801_IniPerColumn ? "01012023" : dc == dt.X801_SimulazioneColumn ? "X" : null;
                // Each value is padded or cut to its column width, so a code longer than the field
                // is truncated, which the StartsWith check below allows for.
                if (v != null) v.PadRight(len).Substring(0, len).CopyTo(0, rec, pos, len);
                pos += len;
            }
            // The widths must add up to RetLenTab, or these offsets would not match the ones
            // FileAsciiToDs reads.
            Assert.Equal(dt.RetLenTab, pos);
            string file = Path.GetTempFileName();
            try
            {
                // Two identical records separated by CRLF end with a 0x1A end-of-file character,
                // which must not become a third row.
                File.WriteAllText(file, new string(rec) + "\r\n" + new string(rec) + "\r\n\x1A");
                Tracont.FileAsciiToDs(ds, file, dt.TableName);
            }
            finally { File.Delete(file); }
            Assert.Equal(2, dt.Rows.Count);
            var r = (dsTmpTraSP.X801AnagraRow)dt.Rows[0];
            Assert.StartsWith("RSSMRA80A01H501U".Substring(0, Tracont.LenCampo(dt.X801_CodFisColumn)), r.X801_CodFis);
            // "01012023" is read as day, month, year. "X" in the flag column reads as true, and
            // the blank end date gives a value that DateTimeToString turns into "".
            Assert.Equal(new DateTime(2023, 1, 1), r.X801_IniPer);
            Assert.True(r.X801_Simulazione);
            Assert.Equal("", Tracont.DateTimeToString(r.X801_FinPer));
        }
    }
}
