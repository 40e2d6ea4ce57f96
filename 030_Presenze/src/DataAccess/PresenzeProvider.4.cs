using GestioneAnagrafica.BusinessLogic;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Presenze.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Resources;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// With a null code the entry holds only the code list and no value. A code of 0 sets no
        /// code, but a non-zero value is still kept. An id not found in LPresenzecodici leaves the
        /// code unset.
        /// </summary>
        private PresenzeGestioneCodici NuovoPresenzeGestioneCodici(int? codicepresenza, decimal ore)
        {
            PresenzeGestioneCodici pgc = new PresenzeGestioneCodici()
            {
                CodiciPresenze = LPresenzecodici
            };
            // The value is only applied when a code argument is given, even if that code is 0.
            if (codicepresenza != null)
            {
                if (codicepresenza != 0)
                {
                    Presenzecodici _pc = LPresenzecodici.FirstOrDefault(z => z.Id == codicepresenza.Value);
                    if (_pc != null)
                        pgc.CodicePresenza = _pc;
                }
                if (ore != 0)
                    pgc.Valore = ore;
            }
            return pgc;
        }

        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenzeStampa(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Presenze.Model.Presenze> Lpresenze = new ObservableCollection<Presenze.Model.Presenze>();
            ObservableCollection<GiustificativiAssenze> Lgiassenze = new ObservableCollection<GiustificativiAssenze>();
            IQueryable<Libreria.Model.presenze> presenze;
            Presenze.Model.Presenze PR;
            PresenzeGestioneCodici PGC;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Base rows with no code are loaded first, so that each coded row below can find
                // bridator day by Data. A coded row whose date has no base row is dropped.
                presenze = BRIRAFEN.presenze.OrderBy(z => z.Data).Where(z => z.IdRapportiLavoro == dipendente.IdRapporto &&
                                 z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza == null))
                {
                    PR = new Presenze.Model.Presenze();
                    PR.Id = record.Id;
                    PR.IdRapportiLavoro = record.IdRapportiLavoro;
                    PR.IdCedolini = record.IdCedolini;
                    PR.Data = record.Data;
                    PR.Giorno = InfoGlobali.GiornoSettimana(PR.Data) + PR.Data.Day.ToString("00");
                    PR.Valore = record.Valore;
                    PR.ValoreAppoggio = record.Valore;
                    PR.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                    Lpresenze.Add(PR);
                }
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza != null))
                {
                    PGC = new PresenzeGestioneCodici();
                    PGC.Id = record.Id;
                    PGC.CodiciPresenze = LPresenzecodici;
                    PGC.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                    PGC.Valore = record.Valore;
                    // Matching is by date alone, so each day must have only one base row, or codes
                    // attach to the first one.
                    PR = Lpresenze.FirstOrDefault(z => z.Data == record.Data);
                    if (PR != null)
                        PR.PresenzeGestioneCodici.Add(PGC);
                }
            }
            return Lpresenze;
        }

        private ObservableCollection<Presenze.Model.Presenze> CaricaPresenze(int idcedolino)
        {
            ObservableCollection<Presenze.Model.Presenze> Lpresenze = new ObservableCollection<Presenze.Model.Presenze>();
            IQueryable<Libreria.Model.presenze> presenze;
            Presenze.Model.Presenze PR;
            PresenzeGestioneCodici PGC;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // This overload selects by payslip only, so it can span several employments or
                // months if the payslip's rows do.
                presenze = BRIRAFEN.presenze.OrderBy(z => z.Data).Where(z => z.IdCedolini == idcedolino);
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza == null))
                {
                    PR = new Presenze.Model.Presenze();
                    PR.Id = record.Id;
                    PR.IdRapportiLavoro = record.IdRapportiLavoro;
                    PR.IdCedolini = record.IdCedolini;
                    PR.Data = record.Data;
                    PR.Giorno = InfoGlobali.GiornoSettimana(PR.Data) + PR.Data.Day.ToString("00");
                    PR.Valore = record.Valore;
                    PR.ValoreAppoggio = record.Valore;
                    PR.PresenzeGestioneCodici = new ObservableCollection<PresenzeGestioneCodici>();
                    Lpresenze.Add(PR);
                }
                foreach (Libreria.Model.presenze record in presenze.Where(z => z.IdCodicePresenza != null))
                {
                    PGC = new PresenzeGestioneCodici();
                    PGC.Id = record.Id;
                    PGC.CodiciPresenze = LPresenzecodici;
                    PGC.CodicePresenza = LPresenzecodici.FirstOrDefault(x => x.Id == record.IdCodicePresenza);
                    PGC.Valore = record.Valore;
                    // The same two-pass rule applies: base rows first, then codes attached by
                    // date.
                    PR = Lpresenze.FirstOrDefault(z => z.Data == record.Data);
                    PR.PresenzeGestioneCodici.Add(PGC);
                }
            }
            return Lpresenze;
        }

        /// <summary>
        /// Variants are scanned in Decorrenza order. The first one whose DataFine is set and not
        /// before the date is returned; if none matches, the last one is returned. For example,
        /// with variants ending 31 March and open-ended, a date of 15 May returns the open-ended
        /// one and 10 March returns the first. With one or zero variants, that one or null is
        /// returned without checking dates.
        /// </summary>
        public DipendentiOreGiorno CercaDipendentiVarianti(Dipendenti dipendente, DateTime datacorrente)
        {
            DipendentiOreGiorno DOG = null;
            if (dipendente.DipendentiVarianti.Count() > 1)
            {
                foreach (DipendentiOreGiorno Item in dipendente.DipendentiVarianti.OrderBy(z => z.Decorrenza))
                {
                    DOG = Item;
                    if (Item.DataFine != null && Item.DataFine >= datacorrente)
                        break;
                }
            }
            else
                DOG = dipendente.DipendentiVarianti.FirstOrDefault();
            return DOG;
        }

        private ObservableCollection<Dipendenti> CaricaElencoDipendenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            ObservableCollection<Dipendenti> Ldipendenti = new ObservableCollection<Dipendenti>();
            List<Presenze.Model.Presenze> presenze;
            Presenze.Model.Presenze pr;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Only employment ids are projected, and Distinct keeps one entry per id. The
                // result keeps employees from LDipendenti that have at least one row in the range.
                presenze = BRIRAFEN.presenze.Where(z => z.Data >= datainiziomese && z.Data <= datafinemese)
                               .Select(c => new Presenze.Model.Presenze
                               {
                                   IdRapportiLavoro = c.IdRapportiLavoro
                               }).Distinct().ToList();
                foreach (Dipendenti record in LDipendenti)
                {
                    pr = presenze.FirstOrDefault(z => z.IdRapportiLavoro == record.IdRapporto);
                    if (pr != null)
                        Ldipendenti.Add(record);
                }
            }
            return Ldipendenti;
        }

        public ObservableCollection<Presenzecodici> GetPresenzecodici()
        {
            return CaricaPresenzecodici();
        }
        public ObservableCollection<Dipendenti> GetCaricaDipendenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaDipendenti(idazienda, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenze(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaPresenze(dipendente, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeStampa(Dipendenti dipendente, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaPresenzeStampa(dipendente, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenze(int idrapportolavoro, int idrapportolavorovarianti, int idcedolino, DateTime datainiziomese, DateTime datafinemese)
        {
            // The flag is reset before loading, so a previous GetCaricaPresenzeFoglioNuovo call
            // does not force a new sheet here.
            swForzaFoglioNuovo = false;
            Dipendenti dipendente = CaricaDipendente(idrapportolavoro, datainiziomese, datafinemese);
            // Only the requested variant is kept, so the loader sees a single variant.
            dipendente.DipendentiVarianti = dipendente.DipendentiVarianti.Where(item => item.IdRapportoLavoroVarianti == idrapportolavorovarianti);
            return CaricaPresenze(dipendente, idcedolino, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeLUL(int idcedolino)
        {
            return CaricaPresenze(idcedolino);
        }

        public ObservableCollection<Dipendenti> GetCaricaElencoDipedenti(short idazienda, DateTime datainiziomese, DateTime datafinemese)
        {
            return CaricaElencoDipendenti(idazienda, datainiziomese, datafinemese);
        }

        public ObservableCollection<Presenze.Model.Presenze> GetCaricaPresenzeFoglioNuovo(int idrapportolavoro, int idrapportolavorovarianti, DateTime datainiziomese, DateTime datafinemese)
        {
            // The flag stays true after the call until the payslip-based overload resets it.
            swForzaFoglioNuovo = true;
            Dipendenti dipendente = CaricaDipendente(idrapportolavoro, datainiziomese, datafinemese);
            dipendente.DipendentiVarianti = dipendente.DipendentiVarianti.Where(item => item.IdRapportoLavoroVarianti == idrapportolavorovarianti);
            return CaricaPresenze(dipendente, datainiziomese, datafinemese);
        }

        public void AggiornaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            // The list must not be empty. The range runs from the first element's date to the last
            // one's, so the list must be in date order, or days outside that span are left in
            // place and then duplicated by the insert.
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                AggiornaPresenze(BRIRAFEN, Tlistapresenze);
                BRIRAFEN.SaveChanges();
            }
        }

        public void AggiornaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze, int idcedolino)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Rows not tied to any payslip are removed too, along with those of this payslip.
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && (z.IdCedolini == idcedolino || z.IdCedolini == null) && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                AggiornaPresenze(BRIRAFEN, Tlistapresenze);
                BRIRAFEN.SaveChanges();
            }
        }
        /// <summary>
        /// Each day is stored as one base row with no code, plus one extra row per code on the same
        /// date. The loaders rebuild the day from this layout by matching dates.
        /// </summary>
        private void AggiornaPresenze(LibreriaDBContext BRIRAFEN, ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int? idcedolini = null;
            // Under this licence value, the first payslip id found in the list goes on every base
            // row. Coded rows keep the payslip id of their own day.
            if (InfoGlobali.LicenzaUso == "311")
            {
                Presenze.Model.Presenze PR = Tlistapresenze.FirstOrDefault(z => z.IdCedolini != null);
                if (PR != null)
                    idcedolini = PR.IdCedolini;
            }
            foreach (Presenze.Model.Presenze item in Tlistapresenze)
            {
                presenze pe = new presenze();
                BRIRAFEN.presenze.Add(pe);
                pe.IdRapportiLavoro = item.IdRapportiLavoro;
                pe.Data = item.Data;
                pe.Valore = item.Valore;
                // ValoreAppoggio is stored only for TipoPresenze 2 and stays unset otherwise.
                if (item.TipoPresenze == 2)
                    pe.ValoreAppoggio = item.ValoreAppoggio;
                pe.IdCedolini = item.IdCedolini;
                if (idcedolini != null)
                    pe.IdCedolini = idcedolini;
                foreach (PresenzeGestioneCodici PGC in item.PresenzeGestioneCodici)
                {
                    // Entries without a chosen code are not saved. A null or zero value is stored
                    // as 0.
                    if (PGC.CodicePresenza != null)
                    {
                        presenze pe1 = new presenze();
                        BRIRAFEN.presenze.Add(pe1);
                        pe1.IdRapportiLavoro = item.IdRapportiLavoro;
                        pe1.Data = item.Data;
                        pe1.IdCodicePresenza = PGC.CodicePresenza.Id;
                        pe1.Valore = !FunzioniNumeriche.IsNullOrZero(PGC.Valore) ? PGC.Valore.Value : 0;
                        pe1.IdCedolini = item.IdCedolini;
                    }
                }
            }
        }

        public void CancellaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze)
        {
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                BRIRAFEN.SaveChanges();
            }
        }

        public void CancellaPresenze(ObservableCollection<Presenze.Model.Presenze> Tlistapresenze, int idcedolino)
        {
            // As in AggiornaPresenze, the list sets the employment and the date span and must be
            // non-empty and ordered.
            int idrapportolavoro = Tlistapresenze.FirstOrDefault().IdRapportiLavoro;
            DateTime datainiziomese = Tlistapresenze.FirstOrDefault().Data;
            DateTime datafinemese = Tlistapresenze.LastOrDefault().Data;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Rows with a null payslip are deleted together with those of idcedolino.
                IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == idrapportolavoro && (z.IdCedolini == idcedolino || z.IdCedolini == null) && z.Data >= datainiziomese && z.Data <= datafinemese);
                foreach (Libreria.Model.presenze item in presenze)
                    BRIRAFEN.Remove(item);
                BRIRAFEN.SaveChanges();
            }
        }

        public void AggiornaPresenzeImport(ObservableCollection<Presenze.Model.PresenzeImport> listapresenzeimport)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (PresenzeImport record in listapresenzeimport)
                {
                    // The query reads the database, not the pending changes, so rows added earlier
                    // in this loop for the same employee are not removed by a later record. The
                    // range comes from the employee's DataInizio to DataFine, not from the
                    // imported date.
                    IQueryable<Libreria.Model.presenze> presenze = BRIRAFEN.presenze.Where(z => z.IdRapportiLavoro == record.Dipendente.IdRapporto && z.Data >= record.Dipendente.DataInizio && z.Data <= record.Dipendente.DataFine);
                    foreach (Libreria.Model.presenze item in presenze)
                        BRIRAFEN.Remove(item);
                    Libreria.Model.presenze pe = new Libreria.Model.presenze();
                    pe.IdRapportiLavoro = record.Dipendente.IdRapporto;
                    pe.Data = record.PresenzaDettaglio.Data;
                    pe.Valore = record.PresenzaDettaglio.Valore;
                    // A payslip id that is null or zero leaves IdCedolini unset.
                    if (!FunzioniNumeriche.IsNullOrZero(record.PresenzaDettaglio.IdCedolini))
                        pe.IdCedolini = record.PresenzaDettaglio.IdCedolini;
                    BRIRAFEN.presenze.Add(pe);
                    foreach (PresenzeGestioneCodici PGC in record.PresenzeCodici)
                    {
                        pe = new Libreria.Model.presenze();
                        pe.IdRapportiLavoro = record.Dipendente.IdRapporto;
                        pe.Data = record.PresenzaDettaglio.Data;
                        pe.Valore = !FunzioniNumeriche.IsNullOrZero(PGC.Valore) ? PGC.Valore.Value : 0;
                        // Every code entry of an imported record must have a CodicePresenza.
                        pe.IdCodicePresenza = PGC.CodicePresenza.Id;
                        if (!FunzioniNumeriche.IsNullOrZero(record.PresenzaDettaglio.IdCedolini))
                            pe.IdCedolini = record.PresenzaDettaglio.IdCedolini;
                        BRIRAFEN.presenze.Add(pe);
                    }
                }
                BRIRAFEN.SaveChanges();
            }
        }

        public ObservableCollection<StatistichePresenze> GetCaricaStatistiche(int idaziendacorrente, int annocorrente, Tabelle mesecorrente, int idcodicepresenza, int? iddipendente, DateTime? dalladata, DateTime? alladata)
        {
            return CaricaStatistiche(idaziendacorrente, annocorrente, mesecorrente, idcodicepresenza, iddipendente, dalladata, alladata);
        }

        internal void AggiornaPresenze(ObservableCollection<PresenzeCosti> presenzecosti)
        {
            int badgecorrente = 0;
            int idrapporto = 0;
            string codicefiscaleazienda = string.Empty;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (PresenzeCosti PC in presenzecosti.OrderBy(x => x.CodiceFiscaleAzienda).ThenBy(x => x.Badge))
                {
                    if (PC.Badge != badgecorrente) // al cambio di badge cerco il rapporto di lavoro corrispondente
                    {
                        badgecorrente = PC.Badge;
                        rapportilavoro RL = BRIRAFEN.rapportilavoro.FirstOrDefault(x => x.IdentificativoPresenze == PC.Badge);
                        // A badge with no matching employment gives 0, and all bridator days are
                        // skipped until the next badge.
                        idrapporto = RL != null ? RL.Id : 0;
                    }
                    if (idrapporto != 0)
                    {
                        DateTime data = new DateTime(PC.Anno, PC.Mese, PC.Giorno);
                        // The day's existing rows are cleared before the new ordinary-hours,
                        // overtime and code rows are added for the same date.
                        cancellapresenza(idrapporto, data);
                        presenze pe = new presenze();
                        pe.IdRapportiLavoro = idrapporto;
                        pe.Valore = PC.Ordinarie;
                        pe.Data = data;
                        BRIRAFEN.presenze.Add(pe);
                        // The overtime row is written only when the code "STR" resolves to a
                        // non-zero id.
                        int idcodicepresenza = getidcodicepresenza("STR");
                        if (idcodicepresenza != 0)
                        {
                            pe = new presenze();
                            pe.IdRapportiLavoro = idrapporto;
                            pe.IdCodicePresenza = idcodicepresenza;
                            pe.Valore = PC.Straordinarie;
                            pe.Data = data;
                            BRIRAFEN.presenze.Add(pe);
                        }
                        // i runs from 1 to 10 and reads the properties Codice1 to Codice10 by
                        // name, so renaming any of them breaks this loop at run time. Codes that
                        // resolve to 0 add no row.
                        for (int i = 1; i < 11; i++)
                        {
                            string t = PC.GetType().GetProperty("Codice" + i.ToString()).GetValue(PC, null).ToString();
                            idcodicepresenza = getidcodicepresenza(t);
                            if (idcodicepresenza != 0)
                            {
                                pe = new presenze();
                                pe.IdRapportiLavoro = idrapporto;
                                pe.IdCodicePresenza = idcodicepresenza;
                                pe.Valore = PC.Straordinarie;
                                pe.Data = data;
                                BRIRAFEN.presenze.Add(pe);
                            }
                        }
                    }
                }
                // Saving goes through GestioneDB.Salvadati rather than SaveChanges on the context.
                GestioneDB.Salvadati(BRIRAFEN);
            }
        }
    }
}
