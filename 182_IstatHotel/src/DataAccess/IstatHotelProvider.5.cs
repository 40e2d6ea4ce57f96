/*
 * Builds tourism statistics from the reservation components stored in LibreriaDBContext, looks up
 * place and province codes in LibreriaFilesContext, and keeps a per-day report number in the
 * numerazioni table. Each method opens and disposes its own context, so calls share no state apart
 * from the cached RicercaComuneProvider.ListaComuni. ControlloNumerazione writes "C59U" keys and
 * UltimaDataStampata reads them back by character offset, so the two must agree on the key layout.
 * CaricaDatiPeriodo asks GiornoChiusura, day by day, which days to skip. The three Carica methods
 * pick components through the first schedeps record's structure and a non-null residence code,
 * then group them in memory.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using IstatHotel.Model;

namespace IstatHotel.DataAccess
{
	public partial class IstatHotelProvider
    {
        /// <summary>
        /// Returns the number already recorded for the day if there is one. Otherwise it first
        /// checks that the previous open day has its own number, and returns 0 if it does not, so 0
        /// means no number was given. A new number is taken from the "C59" counter for the company,
        /// activity and year. It is then stored under "C59U" with a key ending in the day of year
        /// plus "1", so a later call for the same day finds it and returns the same value.
        /// </summary>
        internal int ControlloNumerazione(DateTime data, Strutturericettive strutturaricettiva)
        {
            int anno = data.Year;
            using (var context = new LibreriaDBContext())
            {
                // The key is a four-digit company code, a four-digit activity code, a four-digit
                // year, eight zeros, a three-digit day of year and then "1". For company 1,
                // activity 2 and 14 Feb 2024 (day 45) that is "0001" "0002" "2024" "00000000"
                // "045" "1". UltimaDataStampata reads the day back from offset 20, so these widths
                // must not change.
                string stkey = strutturaricettiva.CodiceAzienda.ToString("0000") + strutturaricettiva.CodiceAttivita.ToString("0000") + anno.ToString("0000") + "00000000" + data.DayOfYear.ToString("000") + "1";
                var nv = context.numerazioni.FirstOrDefault(x => x.Tipo == "C59U" && x.Chiave.StartsWith(stkey));
                if (nv != null)
                {
                    return nv.Valore;
                }
                else
                {
                    // Viene controllato che non ci sia un report precedente non ancora stampato
                    // Il controllo non viene effettuato il primo giorno dell'anno
                    short giorno = (short)data.DayOfYear;
                    if (giorno != 1)
                    {
                        bool effettuacontrollo = true;
                        DateTime giornoprecedente = data.AddDays(-1);
                        // When a closure covers the previous day, the check moves to the closure's
                        // first day if that day is in the same year. Example: a closure from 10 to
                        // 12 Feb and data on 13 Feb means 10 Feb must have a number. A closure
                        // that began on 20 Dec of the previous year turns the check off.
                        strutturericettivechiusure chiusura = context.strutturericettivechiusure.FirstOrDefault(x => x.IdStrutturaRicettiva == strutturaricettiva.Id && x.DataInizio <= giornoprecedente && x.DataFine >= giornoprecedente);
                        if (chiusura != null)
                        {
                            // Viene controllato se si tratta di tutto l'anno precedente oppure no (in quel caso non devo controllarlo)
                            if (chiusura.DataInizio.Year == giornoprecedente.Year)
                                giornoprecedente = chiusura.DataInizio;
                            else
                                effettuacontrollo = false;
                        }
                        if (effettuacontrollo)
                        {
                            // Using anno here is consistent because day 1 is excluded and a moved
                            // date shares giornoprecedente's year, so giornoprecedente always lies
                            // in anno.
                            stkey = strutturaricettiva.CodiceAzienda.ToString("0000") + strutturaricettiva.CodiceAttivita.ToString("0000") + anno.ToString("0000") + "00000000" + giornoprecedente.DayOfYear.ToString("000") + "1";
                            nv = context.numerazioni.FirstOrDefault(x => x.Tipo == "C59U" && x.Chiave.StartsWith(stkey));
                            // Returning 0 stores nothing, so a later call for the same day runs
                            // the same check again.
                            if (nv == null)
                                return 0;
                        }
                    }

                    // Only this branch reads the shared counter; the "C59U" record written next
                    // stops the same day from taking a second value.
                    int progressivo = Libreria.Varie.GetNumerazione("C59", strutturaricettiva.CodiceAzienda, strutturaricettiva.CodiceAttivita, anno, 0, "", true);
                    string chiave = data.DayOfYear.ToString("000") + "1";
                    Libreria.Varie.PutNumerazione("C59U", strutturaricettiva.CodiceAzienda, strutturaricettiva.CodiceAttivita, anno, 0, chiave, progressivo);
                    return progressivo;
                }
            }
        }

        /// <summary>
        /// Finds the "C59U" key with the highest day for the structure and year and turns its day
        /// of year back into a date. It returns null when the year has no such key. Ordering by the
        /// key string works because the day is zero-padded to three digits after a fixed
        /// 20-character prefix.
        /// </summary>
        internal DateTime? UltimaDataStampata(Strutturericettive strutturaricettiva, int anno)
        {
            DateTime? output = null;
            using (var context = new LibreriaDBContext())
            {
                string stkey = strutturaricettiva.CodiceAzienda.ToString("0000") + strutturaricettiva.CodiceAttivita.ToString("0000") + anno.ToString("0000") + "00000000";
                var riga = context.numerazioni.Where(x => x.Tipo == "C59U" && x.Chiave.StartsWith(stkey)).OrderByDescending(o => o.Chiave).FirstOrDefault();
                if (riga != null)
                {
                    // Example: for key "00010002202400000000" + "0451", Substring gives "045" and
                    // giorno becomes 44. 1 Jan 2024 plus 44 days is 14 Feb 2024.
                    int giorno = Convert.ToInt32(riga.Chiave.Substring(20, 3)) - 1;
                    output = new DateTime(anno, 1, 1).AddDays(giorno);
                }
            }
            return output;
        }

        /// <summary>
        /// Returns true only when a closure of the structure covers the day and the day is not that
        /// closure's DataInizio. Example: for a closure from 10 to 12 Feb, the 10th is false and
        /// the 11th and 12th are true. If several closures overlap the day, only the one the query
        /// returns first decides.
        /// </summary>
        internal bool GiornoChiusura(int idstrutturaricettiva, DateTime giorno)
        {
            bool chiusura = false;
            using (var context = new LibreriaDBContext())
            {
                strutturericettivechiusure v = context.strutturericettivechiusure.FirstOrDefault(x => x.IdStrutturaRicettiva == idstrutturaricettiva && x.DataInizio<=giorno && x.DataFine>=giorno);
                if (v != null)
                {
                    // Se si tratta di un solo giorno, la chiusura non vale se invio statistiche giornaliere alla provincia
                    if (v.DataInizio != giorno)
                        chiusura = true;
                }
            }
            return chiusura;
        }

        /// <summary>
        /// Loads all components whose stay overlaps the range, then walks the range one day at a
        /// time and tallies presences, arrivals and departures per residence code. Days for which
        /// GiornoChiusura is true are skipped, and each such check opens another context while this
        /// one is still open. The result is sorted by arrivals, highest first.
        /// </summary>
        internal ObservableCollection<DatiIstat> CaricaDatiPeriodo(int idstruttura, DateTime datainiziofiltro, DateTime datafinefiltro)
        {
            ObservableCollection<DatiIstat> dividenazionievoci = new ObservableCollection<DatiIstat>();
            using (var context = new LibreriaDBContext())
            {
                // The query runs once and is materialised, so the per-day filtering below runs in
                // memory. Codes are upper-cased here, so the "Z" test and the grouping ignore
                // case.
                ObservableCollection<DatiQuery> rawdata = new ObservableCollection<DatiQuery>(context.prenotazionicomponenti.Where(Tcomp => Tcomp.prenotazionidettaglio.DataArrivo <= datafinefiltro && Tcomp.prenotazionidettaglio.DataPartenza >= datainiziofiltro && Tcomp.schedeps.Count() != 0 && Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && Tcomp.CodiceResidenzaIstat != null).Select(Tcomp => new DatiQuery { CodiceResidenzaIstat = Tcomp.CodiceResidenzaIstat.ToUpper(), DataArrivo = Tcomp.prenotazionidettaglio.DataArrivo, DataPartenza = Tcomp.prenotazionidettaglio.DataPartenza, swPresente = Tcomp.swPresente }));
                // Assegna al giorno X i dati istat
                for (DateTime d = datainiziofiltro; d <= datafinefiltro; d = d.AddDays(1))
                {
                    // Controlla se quel giorno è di chiusura
                    if (GiornoChiusura(idstruttura, d))
                        continue;

                    // Filtra le righe che appartengono a quel giorno
                    ObservableCollection<DatiQuery> righe = new ObservableCollection<DatiQuery>(rawdata.Where(x => x.DataArrivo <= d && x.DataPartenza >= d));
                    // A stay counts on every day from arrival to departure inclusive, so each
                    // guest is counted on the departure day too; the correction follows below.
                    foreach (DatiQuery item in righe)
                    {
                        // I comuni italiani vengono raggruppati sotto ITALIA
                        string codice = item.CodiceResidenzaIstat;
                        // Only codes starting with "Z" keep their own row; every other code falls
                        // into the single "Z000" row.
                        if (!codice.StartsWith("Z"))
                            codice = "Z000";
                        DatiIstat? comune = dividenazionievoci.FirstOrDefault(x => x.Codice == codice);
                        if (comune == null)
                        {
                            comune = new DatiIstat();
                            comune.Codice = codice;
                            if (codice == "Z000")
                                comune.Descrizione = "ITALIA";
                            else
                            {
                                // First requires the code to be in
                                // RicercaComuneProvider.ListaComuni, so a foreign code missing
                                // from that list throws here.
                                Comuni c = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.CodiceResidenzaIstat);
                                comune.Descrizione = c.Descrizione;
                            }
                            dividenazionievoci.Add(comune);
                        }

                        // Legge i dati per quel giorno
                        comune.Presenze++;
                        if (item.DataArrivo == d)
                        {
                            comune.Arrivi++;
                        }
                        // On the departure day, a guest whose swPresente is explicitly false
                        // becomes a departure, and the presence added above is taken back. When
                        // swPresente is null or true, the day stays a presence. Example: arrival 1
                        // Mar, departure 3 Mar, swPresente false gives 1 Mar presence and arrival,
                        // 2 Mar presence, 3 Mar departure, for 2 presences in total.
                        if (item.DataPartenza == d && item.swPresente != null && item.swPresente == false)
                        {
                            comune.Partenze++;
                            comune.Presenze--;
                        }
                    }
                }
            }
            return new ObservableCollection<DatiIstat>(dividenazionievoci.OrderByDescending(x => x.Arrivi));
        }

        /// <summary>
        /// Loads components that arrive in the given month for the structure and groups them by
        /// arrival date, nights and residence code, counting guests and distinct rooms. Risorsa is
        /// the resource code from the first assignment whose DataInizio is null or equals the
        /// arrival date. Rows are returned in order of first appearance.
        /// </summary>
        internal ObservableCollection<DatiBasilicata> CaricaDatiBasilicata(int idstruttura, int anno, int mese)
        {
            ObservableCollection<DatiBasilicata> dividenazionievoci = new ObservableCollection<DatiBasilicata>();
            using (var context = new LibreriaDBContext())
            {
                ObservableCollection<DatiBasilicata> rawdata = new ObservableCollection<DatiBasilicata>(context.prenotazionicomponenti.Where(Tcomp => Tcomp.prenotazionidettaglio.DataArrivo.Year == anno && Tcomp.prenotazionidettaglio.DataArrivo.Month == mese && Tcomp.schedeps.Count() != 0 && Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && Tcomp.CodiceResidenzaIstat != null).
                    Select(Tcomp => new DatiBasilicata { DataArrivo = Tcomp.prenotazionidettaglio.DataArrivo, DataPartenza = Tcomp.prenotazionidettaglio.DataPartenza, Codice = Tcomp.CodiceResidenzaIstat.ToUpper(),
                        Risorsa = Tcomp.prenotazionicomponentirisorse.FirstOrDefault(x => x.prenotazionirisorse.DataInizio == null || x.prenotazionirisorse.DataInizio == Tcomp.prenotazionidettaglio.DataArrivo).prenotazionirisorse.risorse.Codice }));
                // Assegna al giorno X i dati
                ObservableCollection<DatiBasilicata> giornoprecedente = new ObservableCollection<DatiBasilicata>();
                foreach (DatiBasilicata item in rawdata)
                {
                    // Whole days between the two dates: arrival 5 Mar and departure 8 Mar give 3.
                    item.Notti = item.DataPartenza.Subtract(item.DataArrivo).Days;
                    DatiBasilicata? riga = dividenazionievoci.FirstOrDefault(x => x.DataArrivo == item.DataArrivo && x.Notti == item.Notti && x.Codice == item.Codice);
                    if (riga == null)
                    {
                        riga = new DatiBasilicata();
                        riga.DataArrivo = item.DataArrivo;
                        riga.Notti = item.Notti;
                        riga.Codice = item.Codice;
                        dividenazionievoci.Add(riga);
                    }
                    riga.Ospiti++;
                    // giornoprecedente holds one entry for each arrival, nights, code and room
                    // seen so far, and Camere grows only when a new entry is added. Example: three
                    // guests in one group, two in room A and one in room B, give Ospiti 3 and
                    // Camere 2.
                    DatiBasilicata? giorno = giornoprecedente.FirstOrDefault(x => x.DataArrivo == item.DataArrivo && x.Notti == item.Notti && x.Codice == item.Codice && x.Risorsa == item.Risorsa);
                    if (giorno == null)
                    {
                        giorno = new DatiBasilicata();
                        giorno.DataArrivo = item.DataArrivo;
                        giorno.Notti = item.Notti;
                        giorno.Codice = item.Codice;
                        giorno.Risorsa = item.Risorsa;
                        giornoprecedente.Add(giorno);
                        // A room is counted only the first time bridator combination appears, so two
                        // guests sharing a room add 2 guests but only 1 room.
                        riga.Camere++;
                    }
                }
            }
            return dividenazionievoci;
        }

        /// <summary>
        /// The code must exist in comuni, because the FirstOrDefault result is dereferenced
        /// directly.
        /// </summary>
        internal string GetNazioneTurismatica(string codicecatastale)
        {
            string output = string.Empty;
            using (var context = new LibreriaFilesContext())
            {
                comuni v = context.comuni.FirstOrDefault(x => x.CodiceCatastale == codicecatastale);
                output = v.CodiceTurismatica;
            }
            return output;
        }

        /// <summary>
        /// Resolves the municipality, then the province whose Id equals its IdProvince110. It
        /// returns a new Province model filled from that entity by
        /// Libreria.GestioneDB.CopiaProprieta. Both lookups must find a row.
        /// </summary>
        internal Province GetProvincia110(string codicecomune)
        {
            Province output = null;
            using (var context = new LibreriaFilesContext())
            {
                comuni comune = context.comuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                province provincia = context.province.FirstOrDefault(x => x.Id == comune.IdProvince110);
                output = new Province();
                Libreria.GestioneDB.CopiaProprieta(provincia, output);
            }
            return output;
        }

        /// <summary>
        /// Lists foreign states, meaning codes starting with "Z" other than "Z000", with
        /// CodiceTuriweb carried in CodiceAuto and sorted by code.
        /// </summary>
        internal ObservableCollection<Comuni> CaricaNazioniTuriweb()
        {
            ObservableCollection<Comuni> output = new ObservableCollection<Comuni>();
            using (var context = new LibreriaFilesContext())
            {
                foreach (comuni v in context.comuni.Where(x=> x.CodiceCatastale.StartsWith("Z") && x.CodiceCatastale!="Z000"))
                {
                    Comuni comune = new Comuni();
                    comune.CodiceCatastale = v.CodiceCatastale;
                    comune.Descrizione = v.Descrizione;
                    comune.CodiceAuto = v.CodiceTuriweb;
                    output.Add(comune);
                }
                return new ObservableCollection<Comuni>(output.OrderBy(o => o.CodiceCatastale));
            }
        }


        /// <summary>
        /// Loads components whose arrival or departure falls in the month and sums arrivals and
        /// departures for each day of that month. Foreign states are keyed by their own code.
        /// Italian municipalities are keyed by province, taken from CodiceAuto in
        /// RicercaComuneProvider.ListaComuni. The output is sorted by day.
        /// </summary>
        internal ObservableCollection<DatiTuriweb> CaricaDatiTuriweb(int idstruttura, int anno, int mese)
        {
            ObservableCollection<DatiTuriweb> dividenazionievoci = new ObservableCollection<DatiTuriweb>();
            ObservableCollection<Comuni> comuni = RicercaComuneProvider.ListaComuni;
            using (var context = new LibreriaDBContext())
            {
                // A day field is 0 when its event falls outside the month. Example for March:
                // arrival 28 Feb and departure 2 Mar give GiornoArrivi 0 and Arrivi 0,
                // GiornoPartenze 2 and Partenze 1, so only the departure is counted.
                ObservableCollection<DatiTuriweb> rawdata = new ObservableCollection<DatiTuriweb>(context.prenotazionicomponenti.Where(Tcomp => (Tcomp.prenotazionidettaglio.DataArrivo.Year == anno && Tcomp.prenotazionidettaglio.DataArrivo.Month == mese || Tcomp.prenotazionidettaglio.DataPartenza.Year == anno && Tcomp.prenotazionidettaglio.DataPartenza.Month == mese) && Tcomp.schedeps.Count() != 0 && Tcomp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura && Tcomp.CodiceResidenzaIstat != null).Select(Tcomp => new DatiTuriweb {
                    Codice = Tcomp.CodiceResidenzaIstat.ToUpper(),
                    GiornoArrivi = Tcomp.prenotazionidettaglio.DataArrivo.Year == anno && Tcomp.prenotazionidettaglio.DataArrivo.Month == mese ? Tcomp.prenotazionidettaglio.DataArrivo.Day : 0,
                    Arrivi = Tcomp.prenotazionidettaglio.DataArrivo.Year == anno && Tcomp.prenotazionidettaglio.DataArrivo.Month == mese ? 1 : 0,
                    GiornoPartenze = Tcomp.prenotazionidettaglio.DataPartenza.Year == anno && Tcomp.prenotazionidettaglio.DataPartenza.Month == mese ? Tcomp.prenotazionidettaglio.DataPartenza.Day : 0,
                    Partenze = Tcomp.prenotazionidettaglio.DataPartenza.Year == anno && Tcomp.prenotazionidettaglio.DataPartenza.Month == mese ? 1 : 0
                }));
                // Assegna al giorno X i dati
                foreach (DatiTuriweb item in rawdata)
                {

                    string provincia = string.Empty;
                    // One component can add to two rows, one for its arrival day and one for its
                    // departure day. Example: an Italian guest staying from 5 to 9 March adds 1 to
                    // Arrivi on the province's day-5 row and 1 to Partenze on its day-9 row.
                    if (item.GiornoArrivi != 0)
                    {
                        DatiTuriweb? giorno = null;
                        if (item.Codice.StartsWith("Z"))
                        {
                            // Foreign rows set Codice and Italian rows set CodiceProvincia, and a
                            // code starting with "Z" cannot match an unset Codice, so the two
                            // kinds of row never merge.
                            giorno = dividenazionievoci.FirstOrDefault(x => x.Codice == item.Codice && x.Giorno == item.GiornoArrivi);
                            if (giorno == null)
                            {
                                giorno = new DatiTuriweb();
                                giorno.Codice = item.Codice;
                                giorno.Giorno = item.GiornoArrivi;
                                dividenazionievoci.Add(giorno);
                            }
                        }
                        else
                        {
                            // The municipality must be present in ListaComuni. Bridator CodiceAuto is
                            // used as the province key.
                            provincia = comuni.FirstOrDefault(x => x.CodiceCatastale == item.Codice).CodiceAuto;
                            giorno = dividenazionievoci.FirstOrDefault(x => x.CodiceProvincia == provincia && x.Giorno == item.GiornoArrivi);
                            if (giorno == null)
                            {
                                giorno = new DatiTuriweb();
                                giorno.CodiceProvincia = provincia;
                                giorno.Giorno = item.GiornoArrivi;
                                dividenazionievoci.Add(giorno);
                            }
                        }
                        giorno.Arrivi += item.Arrivi;
                    }
                    // Same grouping as for arrivals, applied to the departure day.
                    if (item.GiornoPartenze != 0)
                    {
                        DatiTuriweb? giorno = null;
                        if (item.Codice.StartsWith("Z"))
                        {
                            giorno = dividenazionievoci.FirstOrDefault(x => x.Codice == item.Codice && x.Giorno == item.GiornoPartenze);
                            if (giorno == null)
                            {
                                giorno = new DatiTuriweb();
                                giorno.Codice = item.Codice;
                                giorno.Giorno = item.GiornoPartenze;
                                dividenazionievoci.Add(giorno);
                            }
                        }
                        else
                        {
                            provincia = comuni.FirstOrDefault(x => x.CodiceCatastale == item.Codice).CodiceAuto;
                            giorno = dividenazionievoci.FirstOrDefault(x => x.CodiceProvincia == provincia && x.Giorno == item.GiornoPartenze);
                            if (giorno == null)
                            {
                                giorno = new DatiTuriweb();
                                giorno.CodiceProvincia = provincia;
                                giorno.Giorno = item.GiornoPartenze;
                                dividenazionievoci.Add(giorno);
                            }
                        }
                        giorno.Partenze += item.Partenze;
                    }
                }
            }
            // OrderBy is stable, so rows for the same day keep the order in which they first
            // appeared.
            return new ObservableCollection<DatiTuriweb>(dividenazionievoci.OrderBy(o => o.Giorno));
        }

        /// <summary>
        /// Writes the structure's login into the ref parameters: UsernameInvioIstat when it is
        /// non-empty, otherwise CodiceInvioIstat, together with PasswordInvioIstat. If no structure
        /// has this Id, both parameters keep the values the caller passed in.
        /// </summary>
        public void GetDatiStruttura(int idstruttura, ref string codice, ref string password)
        {
            using (var context = new LibreriaDBContext())
            {
                strutturericettive s = context.strutturericettive.FirstOrDefault(x => x.Id==idstruttura);
                if (s != null)
                {
                    codice = s.CodiceInvioIstat;
                    if (!string.IsNullOrEmpty(s.UsernameInvioIstat))
                        codice = s.UsernameInvioIstat;
                    password = s.PasswordInvioIstat;
                }
            }
        }
    }
}
