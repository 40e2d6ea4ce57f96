/*
 * Maps a household composition to a table code and resolves the effective date as the latest
 * Decorrenza not after a given date. It then reads header (anftestata) and detail (anflivelli)
 * rows through a new LibreriaFilesContext per operation, copying the entities into Anftestata and
 * Anflivelli models. CalcoloANF chains these steps: code, header, the detail row for the income,
 * then RicalcolaValore adjusts that row's amount for family size. GetDettaglioTabella applies the
 * same adjustment to a whole table. CancellaANF and ImportaAnf remove and bulk-add detail rows.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe.TabelleAnf.Model;
using System;
using System.Collections.Generic;

using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;

namespace LibreriaPaghe.TabelleAnf.DataAccess
{
    public class TabelleAnfProvider
    {
        /// <summary>
        /// Table code and income level of the row found by the last CalcoloANF that reached a row.
        /// A call that returns null before that point leaves the previous values in place.
        /// </summary>
        public string Tabella = string.Empty;
        public int Livello = 0;

        #region TESTATA
        /// <summary>
        /// Returns the newest distinct Decorrenza on or before data, taken across every table code
        /// in the chosen set, not for one code. A code without rows at that date therefore yields
        /// no header or detail later. When no row is on or before data, First throws
        /// InvalidOperationException.
        /// </summary>
        private DateTime dataDecorrenza(DateTime data, TipoTabella tipo)
        {
            using (var ctx = new LibreriaFilesContext())
            {
                ObservableCollection<DateTime> decorrenze = null;
                if (tipo == TipoTabella.Testata)
                    decorrenze = new ObservableCollection<DateTime>(ctx.anftestata.Where(x => x.Decorrenza <= data).Select(x => x.Decorrenza).Distinct().OrderByDescending(x => x));
                else
                    decorrenze = new ObservableCollection<DateTime>(ctx.anflivelli.Where(x => x.Decorrenza <= data).Select(x => x.Decorrenza).Distinct().OrderByDescending(x => x));

                return decorrenze.First();
            }
        }

        /// <summary>
        /// Recupent il codice della tabella ANF in base alla situazione familire
        /// </summary>
        private string GetCodiceTabella(int genitori, bool genitoriinabili, int figli, int figlimaggiorenniinabili, int altri, bool altriinabili)
        {
            // Null when genitori is 0; callers then return null without touching the database.
            string codice = null;

            if (genitori == 0)
                return codice;

            // With children, two parents select 14 or 11, and any other positive parent count
            // selects 15 or 12. Any inability flag or a disabled adult child picks the first code
            // of each pair. Example: genitori 1, figli 2, no inability gives 12.
            if (figli > 0)
            {
                if (genitori == 2)
                {
                    if (genitoriinabili || altriinabili || figlimaggiorenniinabili > 0)
                        codice = "14";
                    else
                        codice = "11";
                }
                else
                {
                    if (genitoriinabili || altriinabili || figlimaggiorenniinabili > 0)
                        codice = "15";
                    else
                        codice = "12";
                }

            }
            else
            {
                // Without children figlimaggiorenniinabili is ignored. Inability among others
                // takes precedence over parental inability (20A/20B before 21C/21D), no inability
                // gives 21A/21B, and two parents always take the first code of each pair.
                if (genitoriinabili || altriinabili)
                {
                    if (altriinabili)
                    {
                        if (genitori == 2)
                            codice = "20A";
                        else
                            codice = "20B";
                    }
                    else
                    {
                        if (genitori == 2)
                            codice = "21C";
                        else
                            codice = "21D";
                    }
                }
                else
                {
                    if (genitori == 2)
                        codice = "21A";
                    else
                        codice = "21B";
                }
            }
            return codice;
        }

        /// <summary>
        ///  Recupera la testata della tabella in base alla situazione familiare
        /// </summary>
        public Anftestata GetTestataTabella(DateTime DataDecorrenza, int NumeroGenitori, bool GenitoreInabile, int NumeroFigli, int FigliInabili, int NumeroAltri, bool AltriInabili)
        {
            // Returns null for a household with no parents before any date lookup, so
            // dataDecorrenza cannot throw in that case.
            var codicetabella = GetCodiceTabella(NumeroGenitori, GenitoreInabile, NumeroFigli,FigliInabili,NumeroAltri,AltriInabili);
            if(codicetabella is null)
                return null;

            return GetTestataTabella(DataDecorrenza, codicetabella);

        }

        /// <summary>
        ///  Recupera la testata della tabella in base al codice
        /// </summary>
        private Anftestata GetTestataTabella(DateTime DataDecorrenza, string codicetabella)
        {
            // The header date comes from anftestata dates only, so it can differ from the detail
            // date that GetDettaglioTabella and CalcoloANF derive from anflivelli.
            var decorrenza = dataDecorrenza(DataDecorrenza, TipoTabella.Testata);

            Anftestata testata = new Anftestata();
            using (var ctx = new LibreriaFilesContext())
            {

                // Needs an exact match on both code and resolved date; returns null when that code
                // has no header at that date.
                var rec = ctx.anftestata.FirstOrDefault(x => x.Tabella == codicetabella && x.Decorrenza == decorrenza);
                if (rec == null)
                    return null;


                // Fields are copied into a new model object, so nothing returned is tied to the
                // disposed context.
                testata.Id = rec.Id;
                testata.Decorrenza = rec.Decorrenza;
                testata.IncrementoImporto = rec.IncrementoImporto;
                testata.IncrementoPercentuale = rec.IncrementoPercentuale;
                testata.NumeroColonne = rec.NumeroColonne;
                testata.Tabella = rec.Tabella;
                testata.Valoreadetrarre1 = rec.Valoreadetrarre1;
                testata.Valoreadetrarre2 = rec.Valoreadetrarre2;
            }
            return testata;
        }
        #endregion TESTATA

        #region DETTAGLIO

        /// <summary>
        /// Recupera il dettaglio della tabella
        /// </summary>
        public ObservableCollection<Anflivelli> GetDettaglioTabella(DateTime DataDecorrenza, Anftestata testata, bool adattavalori, int NumeroGenitori, bool GenitoreInabile, int NumeroFigli,
                                                                    int FigliInabili, int NumeroAltri, bool AltriInabili)
        {
            // testata must be non-null because its Tabella filters the rows. The rows come back in
            // query order, with every column first copied as stored.
            var decorrenza = dataDecorrenza(DataDecorrenza, TipoTabella.Dettaglio);

            ObservableCollection<Anflivelli> tabella = new ObservableCollection<Anflivelli>();

            using (var ctx = new LibreriaFilesContext())
            {
                var lista = new ObservableCollection<anflivelli>(ctx.anflivelli.Where(x => x.Tabella == testata.Tabella && x.Decorrenza == decorrenza));
                foreach (var rec in lista)
                {
                    var livello = new Anflivelli();
                    livello.Tabella = rec.Tabella;
                    livello.Decorrenza = rec.Decorrenza;
                    livello.Id = rec.Id;
                    livello.Livello = rec.Livello;
                    livello.Reddito = rec.Reddito;
                    livello.Valore1 = rec.Valore1;
                    livello.Valore2 = rec.Valore2;
                    livello.Valore3 = rec.Valore3;
                    livello.Valore4 = rec.Valore4;
                    livello.Valore5 = rec.Valore5;
                    livello.Valore6 = rec.Valore6;
                    livello.Valore7 = rec.Valore7;


                    // Se previsto i successivi vengono calcolati
                    if (adattavalori)
                    {
                        // Only parents and children count here, not others. Columns from count+1
                        // up to 7 are overwritten: for example, 2 parents and 1 child recompute
                        // Valore4 through Valore7 and keep Valore1 to Valore3 as stored.
                        var numerofamigliari = NumeroGenitori + NumeroFigli;
                        for (var i = numerofamigliari + 1; i < 8; i++)
                        {
                            // Columns are addressed by name, so the ValoreN property names must
                            // stay in step with the loop bound of 8.
                            var propName = "Valore" + i.ToString();
                            var propInfo = livello.GetType().GetProperty(propName);
                            Type type = Nullable.GetUnderlyingType(propInfo.PropertyType);
                            // The recalculation reads the untouched entity rec, not livello, so
                            // each column is derived from stored values and never from one already
                            // overwritten in this loop. The result is converted through a string
                            // into the property's underlying type, decimal for the nullable
                            // ValoreN properties.
                            object safeValue = Convert.ChangeType(RicalcolaValore(testata, rec, i, NumeroGenitori, NumeroFigli).ToString(), type);
                            livello.GetType().GetProperty(propName).SetValue(livello, safeValue);

                        }
                    }

                    tabella.Add(livello);

                }
            }
            return tabella;

        }

        /// <summary>
        /// Copies the entity into a model and delegates to the public overload, which reads columns
        /// by reflection on the model type.
        /// </summary>
        private decimal? RicalcolaValore(Anftestata testata, anflivelli item, int i, int NumeroGenitori, int NumeroFigli)
        {
            var livello = new Anflivelli
            {
                Decorrenza = item.Decorrenza,
                Id = item.Id,
                Livello = item.Livello,
                Reddito = item.Reddito,
                Tabella = item.Tabella,
                Valore1 = item.Valore1,
                Valore2 = item.Valore2,
                Valore3 = item.Valore3,
                Valore4 = item.Valore4,
                Valore5 = item.Valore5,
                Valore6 = item.Valore6,
                Valore7 = item.Valore7
            };
            return RicalcolaValore(testata, livello, i, NumeroGenitori, NumeroFigli);
        }

        /// <summary>
        /// Returns the amount for column i adjusted for family size. testata.NumeroColonne must
        /// have a value, and when i is within it, i must name an existing ValoreN property.
        /// </summary>
        public decimal? RicalcolaValore(Anftestata testata, Anflivelli item, int i, int NumeroGenitori, int NumeroFigli)
        {
            decimal? valore;
            if (i <= testata.NumeroColonne)
            {
                // A null or zero stored amount returns 0 at once, with no increments or deductions
                // applied.
                var v = item.GetType().GetProperty("Valore" + i.ToString()).GetValue(item, null);
                if (v == null)
                    return 0;

                valore = decimal.Parse(v.ToString());
                if (valore == 0)
                    return 0;
            }
            else
            {
                // ottengo il valore per esclusione, siamo oltre il numero di colonne
                var val = ((item.GetType()).GetProperty("Valore" + testata.NumeroColonne.ToString()).GetValue(item, null));
                if (val == null)
                    return 0;

                valore = decimal.Parse(val.ToString());
                if (valore == 0)
                    return 0;
                // The fixed IncrementoImporto is added only when IncrementoPercentuale is
                // positive, and it must then have a value. Example: NumeroColonne 5, Valore5 100,
                // 10 percent, importo 2, i 7 gives extra 2, aggiuntivo 10.00, and valore 100 + 2 ×
                // 12 = 124.
                var numerogiorniextra = i - testata.NumeroColonne.Value;

                var aggiuntivo = 0M;
                if (testata.IncrementoPercentuale > 0)
                {
                    // The percentage part is rounded to two decimals before it is multiplied by
                    // the extra column count.
                    aggiuntivo = decimal.Round(testata.IncrementoPercentuale.Value * valore.Value / 100, 2);
                    valore = valore + (numerogiorniextra * (aggiuntivo + testata.IncrementoImporto.Value));
                }
            }

            // Columns past parents plus children lose Valoreadetrarre2 for each surplus column,
            // and with a single child Valoreadetrarre2 minus Valoreadetrarre1 is added back.
            // Example: 2 parents, 1 child, i 5, valore 124, adetrarre2 10, adetrarre1 4 gives 124
            // − 20 + 6 = 110. Without children no deduction applies.
            if (i > NumeroGenitori + NumeroFigli && NumeroFigli > 0)
            {
                var scartocol1 = i - (NumeroGenitori + NumeroFigli);
                valore = valore - (testata.Valoreadetrarre2.Value * scartocol1);
                if (NumeroFigli == 1)
                {
                    var scortadicol = testata.Valoreadetrarre2.Value - testata.Valoreadetrarre1.Value;
                    valore = valore + scortadicol;
                }
            }

                // do il valore corretto se negativo
                if (valore < 0)
                return 0;

            return valore;
        }

        public decimal? RicalcolaValore(Anftestata TestataTabella, int ComponenteAltro, int NumeroGenitori, int NumeroFigli)
        {
            using (var ctx = new LibreriaFilesContext())
            {
                return RicalcolaValore(TestataTabella, ComponenteAltro, NumeroGenitori, NumeroFigli);
            }
        }
        #endregion DETTAGLIO


        #region CALCOLI

        /// <summary>
        ///  calcolo del reddito
        /// </summary>
        public decimal? CalcoloANF(DateTime DataDecorrenza, decimal Reddito, int NumeroGenitori, bool GenitoreInabile, int NumeroFigli, int FigliInabili, int NumeroAltri, bool AltriInabili)
        {
            // Unlike GetDettaglioTabella, the column index here counts others too. testata is used
            // without a null check, so a household with no parents or a missing header makes the
            // query throw rather than return null.
            var decorrenza = dataDecorrenza(DataDecorrenza, TipoTabella.Dettaglio);
            var numerofamigliari = NumeroGenitori + NumeroFigli + NumeroAltri;
            anflivelli record = null;
            var testata = GetTestataTabella(DataDecorrenza, NumeroGenitori, GenitoreInabile, NumeroFigli, FigliInabili, NumeroAltri, AltriInabili);
            using (var ctx = new LibreriaFilesContext())
            {
                // Takes the row the query yields first among those whose Reddito is at or above
                // the income. Returns null when the income exceeds every Reddito in the table.
                record = ctx.anflivelli.Where(x => x.Decorrenza == decorrenza && x.Tabella == testata.Tabella).FirstOrDefault(x => x.Reddito >= Reddito);
                if (record == null)
                    return null;

                // ricalcolo i valori in base ai familiari

                Livello = record.Livello;
                // Tabella and Livello are stored only once a row is found, just before the
                // adjusted amount for column numerofamigliari is returned.
                Tabella = testata.Tabella;
                return RicalcolaValore(testata, record, numerofamigliari, NumeroGenitori, NumeroFigli);



            }

        }
        #endregion CALCOLI
        
        /// <summary>
        /// Removes every detail row with exactly this Decorrenza, across all codes; header rows are
        /// not touched. Ids are collected into a list before any removal, and each entity is then
        /// loaded by id and removed. The context is passed to GestioneDB.Salvadati after all
        /// removals.
        /// </summary>
        public void CancellaANF(DateTime decorrenza)
        {
            using (var ctx = new LibreriaFilesContext())
            {
                var elem = new ObservableCollection<int >(ctx.anflivelli.Where(x => x.Decorrenza == decorrenza).Select(x => x.Id));

                foreach (var id in elem)
                {
                    ctx.anflivelli.Remove(ctx.anflivelli.First(x => x.Id == id));
                }

                GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// METODO PER IMPORTAZIONE VERSO FILES LOCALI
        /// </summary>
        public void ImportaAnf(ObservableCollection<anflivelli> tabellaanf)
        {
            // Adds each entity as given, without checking for rows already stored at the same
            // date, and calls SaveChanges once for the whole collection.
            using (var ctx = new LibreriaFilesContext())
            {
                foreach (var item in tabellaanf)
                {
                    ctx.anflivelli.Add(item);
                }
                ctx.SaveChanges();
            }                
        }

        /// <summary>
        /// Selects whether dataDecorrenza reads its dates from anftestata or from anflivelli.
        /// </summary>
        private enum TipoTabella
        {
            Testata = 0,
            Dettaglio = 1
        }

    }
}
