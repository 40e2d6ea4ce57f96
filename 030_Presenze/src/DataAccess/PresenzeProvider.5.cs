using System;
using System.Linq;
using Presenze.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Mixerdata;
using Libreria.Main;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// Returns 0 when no attendance code matches.
        /// </summary>
        int getidcodicepresenza(string codicepresenza)
        {
            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                presenzecodici? Tpresenzecodici = Conn.presenzecodici.FirstOrDefault(x => x.Codice == codicepresenza);
                return Tpresenzecodici is not null ? Tpresenzecodici.Id : 0;
            }
        }

        /// <summary>
        /// Deletes every attendance row for this employment and date, and saves only if at least
        /// one was removed.
        /// </summary>
        void cancellapresenza(int idrapporto,DateTime giorno)
        {
            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                bool swsalva = false;
                ObservableCollection<int> Tlistaidd = new ObservableCollection<int>(Conn.presenze.Where(x=>x.IdRapportiLavoro==idrapporto && x.Data==giorno).Select(x=>x.Id).AsEnumerable());
                foreach (int idd in Tlistaidd)
                {
                    presenze record = Conn.presenze.FirstOrDefault(x => x.Id == idd);
                    Conn.Remove(record);
                    swsalva = true;
                }
                if (swsalva) GestioneDB.Salvadati(Conn);
            }
        }

        /// <summary>
        /// Reuses an existing code; otherwise creates one whose description is the code itself,
        /// with hours input enabled and Tipo 0.
        /// </summary>
        public Presenzecodici AggiungiCodicePresenza(string codicepresenza)
        {
            Presenzecodici parecord = new Presenzecodici();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                presenzecodici? Tpresenzecodici = Conn.presenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
                if (Tpresenzecodici is null)
                {
                    Tpresenzecodici = new presenzecodici();
                    Tpresenzecodici.Codice = codicepresenza;
                    Tpresenzecodici.Descrizione = codicepresenza;
                    Tpresenzecodici.swInputOre = true;
                    Tpresenzecodici.Tipo = 0;
                    Conn.presenzecodici.Add(Tpresenzecodici);
                    // Saving here is what gives the new code bridator Id, which is the only field
                    // copied to the returned object.
                    Conn.SaveChanges();
                }
                parecord.Id = Tpresenzecodici.Id;
            }
            return parecord;
        }

        public ObservableCollection<Attivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Attivita> TlistaAttivita = new ObservableCollection<Attivita>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                // An empty list is returned when the company has no activities.
                foreach (aziendeattivita Tarecord in Conn.aziendeattivita.Where(z=>z.IdAziende==idazienda))
                {
                    Attivita recordattivita = new Attivita();
                    GestioneDB.CopiaProprieta(Tarecord, recordattivita);
                    TlistaAttivita.Add(recordattivita);
                }
            }
            return TlistaAttivita;
        }

        internal ObservableCollection<Aziendeappaltocommessa> GetCaricaCommesse(int idazienda)
        {
            ObservableCollection<Aziendeappaltocommessa> TListacommesse = new ObservableCollection<Aziendeappaltocommessa>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                // Job orders are matched through their parent contract's company, not a field of
                // their own.
                foreach (aziendeappaltocommessa Tarecord in Conn.aziendeappaltocommessa.Where(z => z.aziendeappalto.IdAzienda == idazienda))
                {
                    Aziendeappaltocommessa recordacommessa = new Aziendeappaltocommessa();
                    GestioneDB.CopiaProprieta(Tarecord, recordacommessa);
                    TListacommesse.Add(recordacommessa);
                }
            }
            return TListacommesse;
        }

        /// <summary>
        /// Builds one entry per day from datainizio to datafine inclusive, each with bridator hours and
        /// at least three code slots.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenze> CaricaPresenzeCommesse(Dipendenti dipendente, int idcommessa, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Presenze.Model.Presenze> Tlistapresenze = new ObservableCollection<Presenze.Model.Presenze>();

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                IQueryable<presenzecommesse> query = Conn.presenzecommesse.Where(presenzecommesse => presenzecommesse.IdRapportiLavoro == dipendente.IdRapporto &&
                        presenzecommesse.IdCommesse == idcommessa &&
                        presenzecommesse.Data >= datainizio && presenzecommesse.Data <= datafine);

                // Rows without a code are the day's hours; they go first so that coded rows have a
                // day to attach to.
                foreach (presenzecommesse record in query.Where(z => z.IdCodicePresenza == null))
                {
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(x => x.IdRapportiLavoro == record.IdRapportiLavoro && x.Data == record.Data && x.IdCommesse == record.IdCommesse);
                    if (recordpresenze is null)
                    {
                        recordpresenze = new Presenze.Model.Presenze();
                        Tlistapresenze.Add(recordpresenze);
                    }
                    recordpresenze.Id = record.Id;
                    recordpresenze.IdRapportiLavoro = record.IdRapportiLavoro;
                    recordpresenze.IdCommesse = idcommessa;
                    recordpresenze.Data = record.Data;
                    // Weekday text followed by the two-digit day, so the 5th ends in "05".
                    recordpresenze.Giorno = InfoGlobali.GiornoSettimana(recordpresenze.Data, true) + recordpresenze.Data.Day.ToString("00");
                    recordpresenze.Valore = record.Valore;
                    recordpresenze.TipoPresenze = 1;
                    recordpresenze.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                }

                foreach (presenzecommesse record in query.Where(z => z.IdCodicePresenza != null))
                {
                    // A coded row attaches only to a day that already has an hours row; coded rows
                    // for other days are not loaded.
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(z => z.Data == record.Data);
                    if (recordpresenze is not null)
                    {
                        // A second row with the same code on the same day is skipped, so only the
                        // first one's value is shown.
                        PresenzeGestioneCodici recordppresenzedettaglio = recordpresenze.PresenzeGestioneCodici.FirstOrDefault(x => x.CodicePresenza.Id == record.IdCodicePresenza);
                        if (recordppresenzedettaglio is null)
                        {
                            recordppresenzedettaglio = new PresenzeGestioneCodici();
                            recordppresenzedettaglio.Id = record.Id;
                            recordppresenzedettaglio.CodiciPresenze = LPresenzecodici;
                            recordppresenzedettaglio.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                            recordppresenzedettaglio.Valore = record.Valore;
                            recordpresenze.PresenzeGestioneCodici.Add(recordppresenzedettaglio);
                        }
                    }
                }

                // Verifica se il giorno esiste, altrimenti lo aggiunge
                for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    Presenze.Model.Presenze recordpresenze = Tlistapresenze.FirstOrDefault(x => x.Data == giorno);
                    if (recordpresenze is null)
                    {
                        recordpresenze = new Presenze.Model.Presenze();
                        recordpresenze.IdRapportiLavoro = dipendente.IdRapporto;
                        recordpresenze.IdCommesse = idcommessa;
                        recordpresenze.Data = giorno;
                        recordpresenze.Giorno = InfoGlobali.GiornoSettimana(recordpresenze.Data, true) + recordpresenze.Data.Day.ToString("00");
                        recordpresenze.Valore = 0;
                        recordpresenze.TipoPresenze = 1;
                        recordpresenze.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                        Tlistapresenze.Add(recordpresenze);
                    }
                    // Pads to three code slots: a day with one code gets two empty ones, and a day
                    // that already has three or more gets none.
                    if (recordpresenze.PresenzeGestioneCodici.Count() < 3)
                    {
                        int i = recordpresenze.PresenzeGestioneCodici.Count();
                        for (; i < 3; i++)
                        {
                            PresenzeGestioneCodici newdettaglioprescodici = new PresenzeGestioneCodici();
                            newdettaglioprescodici.CodiciPresenze = LPresenzecodici;
                            recordpresenze.PresenzeGestioneCodici.Add(newdettaglioprescodici);
                        }
                    }
                }
            }
            return Tlistapresenze;
        }

        /// <summary>
        /// Replaces every saved row for this employee and job order over the period: the period
        /// runs from the Data of the first item to the Data of the last, so the list must be
        /// non-empty and hold bridator earliest day first and bridator latest day last.
        /// </summary>
        internal void AggiornaPresenzeCommesse(int idcommessa, ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;

            using (LibreriaDBContext Conn = new LibreriaDBContext())
            {
                IQueryable<presenzecommesse> query = Conn.presenzecommesse.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.IdCommesse == idcommessa &&
                                                                                z.Data >= datainiziomese && z.Data <= datafinemese);

                foreach (presenzecommesse record in query)
                    Conn.Remove(record);
                // Saves the deletions before adding, so the lookups below query a table that no
                // longer holds the old rows of the period.
                Conn.SaveChanges();

                foreach (Presenze.Model.Presenze recordpresenze in Tlistapresenze)
                {

                    // Rows with no attendance code hold the day's hours; the lookup queries the
                    // database, so rows added but not yet saved in this loop are not found.
                    presenzecommesse recordpresenzecommessa = Conn.presenzecommesse.FirstOrDefault(x => x.IdRapportiLavoro == recordpresenze.IdRapportiLavoro && x.IdCommesse == idcommessa && x.Data == recordpresenze.Data);
                    if (recordpresenzecommessa is null)
                    {
                        recordpresenzecommessa = new presenzecommesse();
                        Conn.presenzecommesse.Add(recordpresenzecommessa);
                        recordpresenzecommessa.IdRapportiLavoro = recordpresenze.IdRapportiLavoro;
                        recordpresenzecommessa.IdCommesse = idcommessa;
                        recordpresenzecommessa.Data = recordpresenze.Data;
                        recordpresenzecommessa.Valore = recordpresenze.Valore;
                    }
                    foreach (PresenzeGestioneCodici recordppresenzedettaglio in recordpresenze.PresenzeGestioneCodici)
                    {
                        // Empty slots, those with no code chosen, are not saved.
                        if (recordppresenzedettaglio.CodicePresenza is not null)
                        {
                            // One row per day and code: the same key as the hours row plus
                            // IdCodicePresenza.
                            presenzecommesse recordpresenzecommessadettaglio = Conn.presenzecommesse.FirstOrDefault(x => x.IdRapportiLavoro == recordpresenze.IdRapportiLavoro && x.IdCommesse == idcommessa && x.Data == recordpresenze.Data && x.IdCodicePresenza == recordppresenzedettaglio.CodicePresenza.Id);
                            if (recordpresenzecommessadettaglio is null)
                            {
                                recordpresenzecommessadettaglio = new presenzecommesse();
                                Conn.presenzecommesse.Add(recordpresenzecommessadettaglio);
                                recordpresenzecommessadettaglio.IdRapportiLavoro = recordpresenze.IdRapportiLavoro;
                                recordpresenzecommessadettaglio.IdCommesse = idcommessa;
                                recordpresenzecommessadettaglio.Data = recordpresenze.Data;
                                recordpresenzecommessadettaglio.IdCodicePresenza = recordppresenzedettaglio.CodicePresenza.Id;
                            }
                            // A null or zero amount is stored as 0.
                            recordpresenzecommessadettaglio.Valore = !FunzioniNumeriche.IsNullOrZero(recordppresenzedettaglio.Valore) ? recordppresenzedettaglio.Valore.Value : 0;

                        }
                    }

                }
                // Hours rows and coded rows for the whole period are written in one save.
                Conn.SaveChanges();
            }
        }
    }
}
