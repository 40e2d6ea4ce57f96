using Libreria;
using System.Collections.ObjectModel;
using System.IO;
using Libreria.DataContext;
using System.Linq;
using GestioneAnagrafica.DM;
using System.Windows.Input;
using System;
using System.Windows;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// Writes the fixed-width export in three blocks: "10" attendance codes, "11" one record
        /// per employee, "12" one record per attendance entry. Each record starts with bridator
        /// two-character type.
        /// </summary>
        internal void EsportazioneEsolver(int idazienda, int anno, int mese, string nomefile)
        {
            DateTime datini = new(anno, mese, 1);
            // Last day of the month, e.g. anno 2024, mese 2 gives 1 Feb to 29 Feb.
            DateTime datfin = datini.AddMonths(1).AddDays(-1);

            ObservableCollection<Libreria.Model.presenzecommesse> l = new();

            //Ciclo generazione
            StreamWriter Output = new(nomefile);

            //Generazione intestazione
            using (LibreriaDBContext dbContext = new())
            {
                foreach (Libreria.Model.presenzecodici record in dbContext.presenzecodici.OrderBy(o => o.Codice))
                {
                    string Riga = "10" + record.Codice.PadRight(3) + record.Descrizione.PadRight(20);
                    Output.WriteLine(Riga);
                }
                 
            }

            using (LibreriaDBContext dbContext = new())
            {
                // An employment relationship counts if it started by month end and either has no
                // end date or ended on or after the first of the month.
                var anag = (from Trl in dbContext.rapportilavoro
                            where Trl.IdAzienda == idazienda
                            where Trl.DataAssunzione <= datfin
                            where Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datini
                            select new
                            {
                                CodiceAzienda = Trl.aziende.Codice,
                                Trl.IdentificativoPresenze,
                                Trl.anagrafica.CodiceFiscale,
                                Trl.anagrafica.Cognome,
                                Trl.anagrafica.Nome,
                                CentroCosto = Trl.rapportilavorovarianti.OrderByDescending(o => o.Id).FirstOrDefault().centricosto.Codice,

                                presenzecommesse = from Tpc in Trl.presenzecommesse
                                                   where Tpc.Data.Year == anno && Tpc.Data.Month == mese
                                                   select new { DataPresenza = Tpc.Data, CodicePresenza = Tpc.presenzecodici.Codice, CodiceCommessa = Tpc.aziendeappaltocommessa.Codice, OrePresenza = Tpc.Valore }
                            }).ToList();

                // Employees with no entries this month get no "11" record, so every "11" record
                // has matching "12" records.
                foreach (var x in anag.Where(x => x.presenzecommesse.Count() != 0))
                {
                    // Eight-digit key: four-digit company code plus four-digit attendance
                    // identifier, e.g. 12 and 5 give "00120005". It is rebuilt the same way for
                    // the "12" records.
                    string IdentP = x.CodiceAzienda.ToString("0000") + x.IdentificativoPresenze!.ToInt().ToString("0000");

                    string cd = String.Empty;
                    if (String.IsNullOrEmpty(x.CentroCosto) == false) cd = x.CentroCosto;

                    // PadRight only pads and never truncates, so a longer value shifts every field
                    // after it.
                    string Riga = "11" + IdentP.PadRight(8) + x.CodiceFiscale!.PadRight(16) + x.Cognome!.PadRight(32) + x.Nome!.PadRight(20) + cd.PadRight(4);
                    Output.WriteLine(Riga);
                }

                foreach (var x in anag.Where(x => x.presenzecommesse.Count() != 0))
                {
                    string IdentP = x.CodiceAzienda.ToString("0000") + x.IdentificativoPresenze!.ToInt().ToString("0000");
                    foreach (var w in x.presenzecommesse)
                    {
                        string cod = "ORD";
                        // Entries without an attendance code are exported as "ORD".
                        if (String.IsNullOrEmpty(w.CodicePresenza) == false) cod = w.CodicePresenza;
                        // Date as ddMMyyyy, hours as 000.00 with a dot. The Replace turns a comma
                        // decimal separator from the current culture into a dot, e.g. 7,5 becomes
                        // "007.50".
                        string Riga = "12" + IdentP.PadRight(8) + w.DataPresenza.Day.ToString("00") + w.DataPresenza.Month.ToString("00") + w.DataPresenza.Year.ToString("0000") +
                            w.CodiceCommessa.PadRight(14) + cod.PadRight(3) + w.OrePresenza.ToString("000.00").Replace(",", ".");
                        Output.WriteLine(Riga);
                    }
                }
            }
            Output.Flush();
            Output.Close();
        }

        internal void ImportazioneEsolver(string nomefile)
        {
            int cont = 0;
            Mouse.OverrideCursor = Cursors.Wait;
            using (LibreriaDBContext dbContext = new())
            {
                // Every new job order is attached to the first contract row. This throws if the
                // table is empty.
                int idAppalto = dbContext.aziendeappalto.First().Id;

                StreamReader Input = new(nomefile);

                // Salta l'intestazione
                string inputLine = Input.ReadLine() ?? "";

                // Splits on plain commas, so a quoted field that contains a comma moves the
                // columns.
                while ((inputLine = Input.ReadLine()!) is not null)
                {
                    var Riga = inputLine.Split(',');
                    string codice = Riga[1].Replace("\"", "");
                    string descrizione = Riga[2].Replace("\"", "");

                    // The query only checks saved rows, so a code repeated in the file is added,
                    // and counted, more than once.
                    var Commessa = dbContext.aziendeappaltocommessa.FirstOrDefault(x => x.Codice == codice);

                    if (Commessa is null)
                    {
                        Commessa = new();
                        Commessa.IdAziendaAppalto = idAppalto;
                        Commessa.Codice = codice;
                        Commessa.Descrizione = descrizione;

                        dbContext.aziendeappaltocommessa.Add(Commessa);
                        cont++;
                    }
                }
                Input.Close();
                dbContext.SaveChanges();
            }
            Mouse.OverrideCursor = Cursors.Arrow;
            if (cont != 0)
                MessageBox.Show("Acquisite " + cont.ToString() + " nuove commesse", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

    }
}
