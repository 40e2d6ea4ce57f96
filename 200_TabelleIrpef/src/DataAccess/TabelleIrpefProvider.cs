/*
 * Loads Irpef tax tables (national, regional, municipal and deductions) from the
 * LibreriaFilesContext database into ObservableCollection models for the year held in
 * AnnoCorrente, and imports or updates municipal rates. Each loader picks one year not after
 * AnnoCorrente, either for the whole table or separately for each region or municipality, and
 * copies the rows of that year into model objects. The regional and municipal loaders look up
 * related objects in LRegioni and LProvince, so GetRegioni and GetProvince must run before
 * GetIrpefORegionale and GetIrpefComunale for those links to be filled. CaricaExcel reads a
 * semicolon-separated file, deletes all municipal rows of the given year and inserts the parsed
 * ones. AggiornaAddizionaleComunale inserts or updates a single municipal row.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Windows;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace TabelleIrpef.DataAccess
{
    public class TabelleIrpefProvider : Libreria.ZENRELORModel
    {
        private int annocorrente;
        /// <summary>
        /// Setting AnnoCorrente raises change notification through the base OnPropertyChanged but
        /// reloads nothing, so the Get methods must be called again to reflect a new year.
        /// </summary>
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged(nameof(AnnoCorrente));
            }
        }
        /// <summary>
        /// These lookup lists are shared between loaders: LComuni is filled as a side effect of
        /// CaricaIrpefComunale, and LIC holds its result.
        /// </summary>
        ObservableCollection<TabelleIrpef.Model.Regioni> LRegioni = new ObservableCollection<Model.Regioni>();
        ObservableCollection<TabelleIrpef.Model.Comuni> LComuni = new ObservableCollection<Model.Comuni>();
        ObservableCollection<TabelleIrpef.Model.Province> LProvince = new ObservableCollection<Model.Province>();
        ObservableCollection<TabelleIrpef.Model.IrpefComunale> LIC = new ObservableCollection<Model.IrpefComunale>();
        ObservableCollection<TabelleIrpef.Model.IrpefOrdinaria> CaricaIrpefOrdinaria()
        {
            ObservableCollection<Model.IrpefOrdinaria> l = new ObservableCollection<Model.IrpefOrdinaria>();
            Model.IrpefOrdinaria tirpefordinaria;
            using (LibreriaFilesContext dc = new LibreriaFilesContext())
            {
                // LastOrDefault takes the last of the distinct years not after AnnoCorrente; when
                // no such year exists it returns 0, so the next query then reads only rows with
                // Anno 0.
                int Anno = dc.irpefordinaria.Where(z => z.Anno <= AnnoCorrente).Select(z => z.Anno).Distinct().ToList().LastOrDefault();
                foreach (var v in dc.irpefordinaria.Where(z => z.Anno == Anno))
                {
                    tirpefordinaria = new Model.IrpefOrdinaria();
                    GestioneDB.CopiaProprieta(v, tirpefordinaria);
                    l.Add(tirpefordinaria);
                }
            }
            return l;
        }
        void CaricaRegioni()
        {
            LRegioni = GestioneDB.CaricaDatiFiles<Model.Regioni, Libreria.Model.regioni>();
        }
        /// <summary>
        /// Regional rows are picked per region, each region getting bridator own latest year not after
        /// AnnoCorrente; LRegioni must be loaded first through GetRegioni, or the result is empty.
        /// </summary>
        ObservableCollection<TabelleIrpef.Model.IrpefRegionale> CaricaIrpefORegionale()
        {
            ObservableCollection<TabelleIrpef.Model.IrpefRegionale> l = new ObservableCollection<Model.IrpefRegionale>();
            using (Libreria.DataContext.LibreriaFilesContext dc = new Libreria.DataContext.LibreriaFilesContext())
            {
                // All regional rows are loaded once, together with their region, and then filtered
                // in memory for each region rather than queried per region.
                List<Libreria.Model.irpefregionale> lir = dc.irpefregionale.Include("regioni").ToList();
                foreach (var reg in LRegioni)
                {
                    // The year is chosen separately for each region, so rows for different regions
                    // can come from different years.
                    int Anno = lir.Where(z => z.Anno <= AnnoCorrente && z.regioni.Id == reg.Id).Select(z => z.Anno).Distinct().ToList().LastOrDefault();

                    foreach (var v in lir.Where(z => z.Anno == Anno && z.regioni.Id == reg.Id))
                    {
                        Model.IrpefRegionale tirpefregionale = new Model.IrpefRegionale();
                        GestioneDB.CopiaProprieta(v, tirpefregionale);
                        // Regione is set to the instance held in LRegioni, so the region list and
                        // the rate rows share the same objects.
                        tirpefregionale.Regione = LRegioni.FirstOrDefault(z => z.Id == v.regioni.Id);
                        l.Add(tirpefregionale);
                    }
                }
            }
            return l;
        }
        void CaricaProvince()
        {
            // Provinces are sorted by Descrizione; LProvince is the list that CaricaIrpefComunale
            // searches to fill Provincia.
            LProvince = new ObservableCollection<Model.Province>(
                GestioneDB.CaricaDatiFiles<Model.Province, Libreria.Model.province>()
                .OrderBy(z => z.Descrizione));
        }
        void CaricaIrpefComunale()
        {

            // LIC is cleared so that each call rebuilds it from the database.
            LIC.Clear();
            using (Libreria.DataContext.LibreriaFilesContext dc = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Municipalities are loaded with their Irpef rows included, so the filtering below
                // runs in memory on each municipality's own collection.
                List<Libreria.Model.comuni> tcomuni = dc.comuni.Include("irpefcomunale").ToList();
                foreach (Libreria.Model.comuni tic in tcomuni)
                {
                    Model.Comuni tc = new Model.Comuni();
                    tc.CodiceCatastale = tic.CodiceCatastale;
                    tc.Descrizione = tic.Descrizione;
                    tc.IdProvince = tic.IdProvince;
                    LComuni.Add(tc);
                    // Ordering by Anno makes the distinct years ascending, so LastOrDefault below
                    // gives the latest year not after AnnoCorrente; for rows of years A < B < C
                    // with AnnoCorrente between B and C, it picks B.
                    List<Libreria.Model.irpefcomunale> lir = tic.irpefcomunale.OrderBy(z => z.Anno).ToList();
                    // A municipality with no rows adds nothing to LIC but has already been added
                    // to LComuni.
                    if (lir.Count > 0)
                    {
                        // If every year of this municipality is later than AnnoCorrente, anno
                        // becomes 0 and only rows with Anno 0 would be taken.
                        int anno = lir.Where(z => z.Anno <= AnnoCorrente && z.comuni.CodiceCatastale == tic.CodiceCatastale).Select(z => z.Anno).Distinct().ToList().LastOrDefault();
                        foreach (var v in lir.Where(z => z.Anno == anno && z.comuni.CodiceCatastale == tic.CodiceCatastale))
                        {
                            Model.IrpefComunale tirpefcomunale = new Model.IrpefComunale();
                            tirpefcomunale.Id = v.Id;
                            tirpefcomunale.Anno = v.Anno;
                            tirpefcomunale.swAliquotaUnica = v.swAliquotaUnica;
                            tirpefcomunale.Aliquota1 = v.Aliquota1;
                            tirpefcomunale.Scaglione1 = v.Scaglione1;
                            tirpefcomunale.Aliquota2 = v.Aliquota2;
                            tirpefcomunale.Scaglione2 = v.Scaglione2;
                            tirpefcomunale.Aliquota3 = v.Aliquota3;
                            tirpefcomunale.Scaglione3 = v.Scaglione3;
                            tirpefcomunale.Aliquota4 = v.Aliquota4;
                            tirpefcomunale.Scaglione4 = v.Scaglione4;
                            tirpefcomunale.Aliquota5 = v.Aliquota5;
                            tirpefcomunale.Scaglione5 = v.Scaglione5;
                            // Comune is always found here, because the matching entry was added to
                            // LComuni just above.
                            tirpefcomunale.Comune = LComuni.FirstOrDefault(z => z.CodiceCatastale == tic.CodiceCatastale);
                            // Provincia stays null unless LProvince was loaded earlier through
                            // GetProvince.
                            tirpefcomunale.Provincia = LProvince.FirstOrDefault(z => z.Id == tic.IdProvince);
                            tirpefcomunale.Esenzione = v.Esenzione;
                            tirpefcomunale.swScaglioni = v.swScaglioni;
                            LIC.Add(tirpefcomunale);
                        }
                    }
                }
            }
        }
        ObservableCollection<TabelleIrpef.Model.IrpefDetrazioni> CaricaIrpefDetrazioni()
        {
            ObservableCollection<Model.IrpefDetrazioni> l = new ObservableCollection<Model.IrpefDetrazioni>();
            Model.IrpefDetrazioni tirpefdetrazioni;

            using (LibreriaFilesContext dc = new LibreriaFilesContext())
            {
                int Anno = dc.irpefdetrazioni.Where(z => z.Anno <= AnnoCorrente).Select(z => z.Anno).Distinct().ToList().LastOrDefault();
                foreach (var v in dc.irpefdetrazioni.Where(z => z.Anno == Anno))
                {
                    tirpefdetrazioni = new Model.IrpefDetrazioni();
                    GestioneDB.CopiaProprieta(v, tirpefdetrazioni);
                    l.Add(tirpefdetrazioni);
                }

            }

            return l;
        }

        public ObservableCollection<TabelleIrpef.Model.IrpefOrdinaria> GetIrpefOrdinaria()
        {
            return CaricaIrpefOrdinaria();
        }
        public ObservableCollection<TabelleIrpef.Model.Regioni> GetRegioni()
        {
            CaricaRegioni();
            return LRegioni;
        }
        public ObservableCollection<TabelleIrpef.Model.IrpefRegionale> GetIrpefORegionale()
        {
            return CaricaIrpefORegionale();
        }
        public ObservableCollection<TabelleIrpef.Model.Province> GetProvince()
        {
            CaricaProvince();
            return LProvince;
        }

        public ObservableCollection<TabelleIrpef.Model.IrpefComunale> GetIrpefComunale()
        {
            CaricaIrpefComunale();
            // The caller receives a new collection sorted by municipality description, not LIC
            // itself.
            return new ObservableCollection<Model.IrpefComunale>(LIC
            .OrderBy(x => x.Comune.Descrizione));

        }


        public ObservableCollection<TabelleIrpef.Model.IrpefDetrazioni> GetIrpefDetrazioni()
        {
            return CaricaIrpefDetrazioni();
        }
        public int NumeroRecord { get; set; }
        /// <summary>
        /// Reads nomefile as semicolon-separated text with one municipality per line after a header
        /// line: the code is in column 0, a flag in column 7, rate and bracket pairs in columns 8
        /// to 19, and a flag in column 20. Parsed rows are kept in memory; then all stored
        /// municipal rows for anno are deleted and the new ones are inserted.
        /// </summary>
        public void CaricaExcel(string nomefile, int anno, string ComuneImportazione)
        {
            // 999999 is written as the upper limit of the highest filled band, which marks it as
            // open-ended.
            int rfisso = 999999;
            ObservableCollection<Libreria.Model.irpefcomunale> tirpefcomunale = new ObservableCollection<Libreria.Model.irpefcomunale>();
            using (StreamReader sr = new StreamReader(nomefile))
            {
                // The first line read is the header and is discarded.
                string temp = sr.ReadLine();
                temp = sr.ReadLine();
                while (temp != null)
                {
                    string[] righe = temp.Split(';');
                    if (!righe[8].Contains("0*"))// se inizia con 0* vuol dire che non ci sono cambiamenti (vedi comune 016143
                    {
                        if (!string.IsNullOrEmpty(righe[0]))
                        {
                            Libreria.Model.irpefcomunale r = new Libreria.Model.irpefcomunale();
                            r.CodiceComune = righe[0];
                            ComuneImportazione = r.CodiceComune;
                            r.Anno = anno;
                            r.swAliquotaUnica = false;
                            // The value "NO" in column 7 sets swAliquotaUnica; it is also forced
                            // to true below whenever no second rate has been read.
                            if (righe[7] == "NO")
                                r.swAliquotaUnica = true;

                            int colloco = 0;
                            // k takes the values 8, 10, …, 18: righe[k] is the rate text and
                            // righe[k + 1] the bracket text of one pair.
                            for (int k = 8; k < 20; k = k + 2)
                            {
                                // A bracket text that starts with ESENZIONE sets Esenzione instead
                                // of a band and does not use up a slot.
                                if (!string.IsNullOrEmpty(righe[k + 1]) && righe[k + 1].ToUpper().StartsWith("ESENZIONE"))
                                    r.Esenzione = ritornoScaglione(righe[k + 1]);
                                else
                                {
                                    if (!string.IsNullOrEmpty(righe[k + 1].Trim()))
                                    {
                                        // colloco counts only non-empty bracket texts, so bands
                                        // are packed into Aliquota1, Aliquota2 and so on through
                                        // reflection, with no gaps; pairs at columns 8 and 12,
                                        // with column 11 empty, fill slots 1 and 2.
                                        colloco = colloco + 1;
                                        r.GetType().GetProperty("Aliquota" + colloco.ToString("0")).SetValue(r, ConvertiAliquota(righe[k]));
                                        r.GetType().GetProperty("Scaglione" + colloco.ToString("0")).SetValue(r, ritornoScaglione(righe[k + 1]));
                                    }
                                }
                            }
                            // A single rate makes the row single-rate; otherwise swScaglioni is
                            // set unless column 20 is "SI".
                            if (r.Aliquota2.IsNullOrZero()) r.swAliquotaUnica = true;
                            else if (righe[20] != "SI") r.swScaglioni = true;
                            // These lines give the highest filled rate the 999999 limit: with
                            // rates 1 to 3 set and rates 4 and 5 zero, only Scaglione3 becomes
                            // 999999. A single-rate row gets no such limit.
                            if (!r.Aliquota5.IsNullOrZero()) r.Scaglione5 = rfisso;
                            if (!r.Aliquota4.IsNullOrZero() && r.Aliquota5.IsNullOrZero()) r.Scaglione4 = rfisso;
                            if (!r.Aliquota3.IsNullOrZero() && r.Aliquota4.IsNullOrZero()) r.Scaglione3 = rfisso;
                            if (!r.Aliquota2.IsNullOrZero() && r.Aliquota3.IsNullOrZero()) r.Scaglione2 = rfisso;
                            if (r.Aliquota2.IsNullOrZero()) r.swAliquotaUnica = true;
                            tirpefcomunale.Add(r);
                        }
                    }
                    temp = sr.ReadLine();
                }
                sr.Close();
                string stringaconnessioneOrari;
                stringaconnessioneOrari = "Data Source=" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + ";Initial Catalog=ZENRELOR_Files;User ID=<db-user>;Password=<db-password>;";
                SqlConnection con = new SqlConnection(stringaconnessioneOrari);
                con.Open();
                SqlTransaction transaction = con.BeginTransaction();
                // The delete is committed in its own transaction before the inserts, which run
                // through a separate context, so the two steps do not form one atomic operation.
                string dep = "delete from irpefcomunale where anno = @anno";  //------------------------- se presenti i dati sostituiscili senza avvertire
                SqlCommand cdep = new SqlCommand(dep, con, transaction);
                cdep.Parameters.AddWithValue("@anno", anno);
                try
                {
                    cdep.ExecuteNonQuery();
                    transaction.Commit();
                }
                catch (SqlException ex)
                {
                    // If the delete raises a SQL error, the message is shown, the delete is rolled
                    // back and the method returns without inserting anything.
                    MessageBox.Show((ex.Message).ToString(), InfoGlobali.TitoloMessaggio);
                    transaction.Rollback();
                    return;
                }
                // All parsed rows are inserted with a single SaveChanges call.
                using (LibreriaFilesContext dci = new LibreriaFilesContext())
                {
                    foreach (Libreria.Model.irpefcomunale v in tirpefcomunale)
                    {
                        dci.irpefcomunale.Add(v);
                    }
                    dci.SaveChanges();
                }
            }
        }

        private Decimal ConvertiAliquota(string aliquota)
        {
            // A blank rate gives 0. aliquota must not be null, because Trim is called on it first.
            if (string.IsNullOrEmpty(aliquota.Trim())) return 0;
            else
            {
                // A leading comma gets a zero in front, so ",8" becomes "0,8"; Convert.ToDecimal
                // then parses with the current culture, which gives 0.8 where the comma is the
                // decimal separator.
                if (aliquota.Substring(0, 1) == ",") aliquota = "0" + aliquota;
                return Convert.ToDecimal(aliquota);
            }
        }
        /// <summary>
        /// Finds each '.' that has a digit on both sides and takes six characters starting two
        /// before it. If the three characters after the dot are letters or digits, it removes the
        /// dot and converts the result; a later match overwrites an earlier one. For example,
        /// "oltre 15.000 fino a 28.000" returns 28000.
        /// </summary>
        private Decimal ritornoScaglione(string scaglione)
        {
            Decimal vscaglione = 0;
            if (!string.IsNullOrEmpty(scaglione))
            {
                if (scaglione.Contains("."))
                {
                    int pos = 0;
                    while (scaglione.IndexOf(".", pos) != -1)
                    {
                        int i = scaglione.IndexOf(".", pos);
                        if (Char.IsDigit(scaglione[i - 1]))
                        {
                            if (i != scaglione.Length - 1 && Char.IsDigit(scaglione[i + 1]))
                            {
                                string ss = scaglione.Substring(i - 2, 6);
                                bool ok = true;
                                for (int k = 0; k < 3; k++)
                                {
                                    if (!Char.IsLetterOrDigit(ss[k + 3])) ok = false;
                                }
                                if (ok)
                                {
                                    ss = ss.Replace(".", "");
                                    vscaglione = Convert.ToDecimal(ss);
                                }
                            }
                        }
                        pos = i + 1;
                    }
                }
                else
                {
                    // Text that contains no dot gives 0.
                    vscaglione = 0;// tutto a 0 non mostro nulla
                }

            }
            return vscaglione;
        }

        /// <summary>
        /// Inserts or updates one municipal row, matched on nuovo's year and municipality code, so
        /// nuovo.Comune must be set. A new entity keeps Id 0 until it is saved, which is how the
        /// check before SaveChanges decides to add it rather than update it.
        /// </summary>
        internal void AggiornaAddizionaleComunale(Model.IrpefComunale nuovo)
        {
            using (Libreria.DataContext.LibreriaFilesContext dc = new Libreria.DataContext.LibreriaFilesContext())
            {
                var ric = dc.irpefcomunale.FirstOrDefault(x => x.Anno == nuovo.Anno && x.CodiceComune == nuovo.Comune.CodiceCatastale);
                if (ric == null)
                {
                    ric = new Libreria.Model.irpefcomunale();
                    ric.Anno = nuovo.Anno;
                    ric.CodiceComune = nuovo.Comune.CodiceCatastale;
                }
                ric.Aliquota1 = nuovo.Aliquota1;
                ric.Aliquota2 = nuovo.Aliquota2;
                ric.Aliquota3 = nuovo.Aliquota3;
                ric.Aliquota4 = nuovo.Aliquota4;
                ric.Aliquota5 = nuovo.Aliquota5;
                ric.Scaglione1 = nuovo.Scaglione1;
                ric.Scaglione2 = nuovo.Scaglione2;
                ric.Scaglione3 = nuovo.Scaglione3;
                ric.Scaglione4 = nuovo.Scaglione4;
                ric.Scaglione5 = nuovo.Scaglione5;
                ric.swAliquotaUnica = nuovo.swAliquotaUnica;
                ric.swScaglioni = nuovo.swScaglioni;
                ric.Esenzione = nuovo.Esenzione;
                if (ric.Id == 0) dc.irpefcomunale.Add(ric);
                dc.SaveChanges();
            }
        }
    }
}
