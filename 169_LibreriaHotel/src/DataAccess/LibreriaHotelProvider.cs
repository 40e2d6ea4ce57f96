/*
 * Reads and keeps the hotel settings and lookups held in the database: the settings row with Id 1,
 * restaurant data, tourist-tax parameters with their exemptions, cash-register departments and
 * receipt suffixes. It also writes room closures and reopenings as bookings in state "CC" with
 * history rows, checks whether a resource is free, checks document numbering and updates flight
 * times on bookings. Some methods share static state through InfoGlobali (user code, debug mode,
 * current structure, license) and two of them ask the user through MessageBox. GetObviTix creates
 * the settings row that ControlloDataLavoro and swDataLavorovalida later load and dereference
 * without a null check, so it is expected to run first.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.Model;
using Microsoft.EntityFrameworkCore;

namespace LibreriaHotel.DataAccess
{
    /// <summary>
    /// Settings and lookups shared across the hotel modules. Each method opens and disposes bridator own
    /// context, so no tracked entities outlive a call.
    /// </summary>
    public static class LibreriaHotelProvider
    {
        #region FUNZIONI INTERNE

        #region PAR.B - Dati DB

        /// <summary>
        /// Loads settings row Id 1 into a new Obvitix. When the row is missing, it is created with
        /// default booking and tableau colours and the Conto margins and row count, then saved, so
        /// later calls find it. The working date of the result can then be replaced by the first
        /// line of datalavoro.txt, which sits beside the executing assembly.
        /// </summary>
        internal static Obvitix GetObviTix()
        {
            var result = new Obvitix();

            using (var ctx = new LibreriaDBContext())
            {
                var records = ctx.obvitix.FirstOrDefault(x => x.Id == 1);
                if (records == null)
                {
                    records = new obvitix();

                    records.Id = 1;
                    records.DataLavoro = DateTime.Today;
                    records.ColoreBookingOccupata = "LightGray";
                    records.ColoreBookingPrenotata = "DarkSeaGreen";
                    records.ColoreTableauOccupata = "Crimson";
                    records.ColoreTableauLibera = "ForestGreen";
                    records.ColoreTableauArrivo = "BlueViolet";
                    records.ColoreTableauPartenza = "Olive";
                    records.ColoreTableauPartenzaArrivo = "Chocolate";
                    records.ColoreTableauChiusa = "Black";
                    records.ContoMargineSuperiore = 132;
                    records.ContoNumeroRighe = 27;
                    records.ContoMargineSinistro = 5;
                    records.ContoMargineDestro = 568;


                    ctx.obvitix.Add(records);

                    // Saving here makes the defaults persistent, so the next call loads the row
                    // instead of recreating it.
                    var wsaveError = GestioneDB.Salvadati(ctx);
                }

                // Both paths (new row or loaded row) end here, so the caller always gets a
                // separate Obvitix instead of the entity.
                GestioneDB.CopiaProprieta(records, result);


                //Data di lavoro dal file
                var pathlocaledati = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) + @"\datalavoro.txt";
                // The file only changes the returned object; the DataLavoro stored in row Id 1
                // stays as it was.
                if (File.Exists(pathlocaledati))
                {
                    var sr = new StreamReader(pathlocaledati);
                    var datalavoro = sr.ReadLine();
                    // Convert.ToDateTime parses with the current culture. A null line (empty file)
                    // gives DateTime.MinValue, and text that is not a date throws FormatException.
                    var dl = Convert.ToDateTime(datalavoro);
                    result.DataLavoro = dl;
                    sr.Close();
                }
            }

            return result;
        }

        /// <summary>
        /// Copies whichever dgristo row the query returns first into a new instance. No ordering is
        /// applied.
        /// </summary>
        public static dgristo GetDGRisto()
        {
            var result = new dgristo();

            using (var ctx = new LibreriaDBContext())
            {
                var records = ctx.dgristo.FirstOrDefault();

                GestioneDB.CopiaProprieta(records, result);
            }

            return result;
        }

        /// <summary>
        /// Builds the exemption list from LibreriaFilesContext. When a municipality code is given,
        /// each exemption also gets the reduction code recorded for that municipality, if there is
        /// one.
        /// </summary>
        private static ObservableCollection<Esenzionitassasoggiorno> GetEsenzioni(string codicecomuneattivita)
        {
            //Recupero dal database
            var result = new ObservableCollection<Esenzionitassasoggiorno>();

            using (var ctx = new LibreriaFilesContext())
            {
                foreach (var rec in ctx.esenzionitassasoggiorno)
                {
                    var reccontrol = new Esenzionitassasoggiorno();

                    // Each entity is copied into a fresh model object, so the returned collection
                    // holds no context entities.
                    GestioneDB.CopiaProprieta(rec, reccontrol);

                    result.Add(reccontrol);
                }

                //Nel caso ci sia la richiesta del codice del comune di attività
                if (!string.IsNullOrEmpty(codicecomuneattivita))
                {
                    // One query runs per exemption. An exemption with no row for the municipality
                    // keeps the CodiceRiduzione value it got from the copy.
                    foreach (var esenzione in result)
                    {
                        var codiceriduzione = ctx.esenzionitassasoggiornocodici.FirstOrDefault(x => x.Codice == esenzione.Codice && x.CodiceComune == codicecomuneattivita);
                        if (codiceriduzione != null)
                            esenzione.CodiceRiduzione = codiceriduzione.CodiceRiduzione;
                    }
                }
            }

            return result;
        }

        public static ObservableCollection<Esenzionitassasoggiorno> GetEsenzioni()
        {
            // With an empty code, the reduction-code lookup is skipped entirely.
            return GetEsenzioni(string.Empty);
        }

        /// <summary>
        /// Tourist-tax settings of a structure: its amounts and cap, its periods and the exemptions
        /// with the reduction codes of the municipality of the structure's activity.
        /// </summary>
        public static Parametritassasoggiorno GetParametriTassaSoggiorno(int idstruttura)
        {
            var result = new Parametritassasoggiorno();

            using (var ctx = new LibreriaDBContext())
            {
                var struttura = ctx.strutturericettive.FirstOrDefault(x => x.Id == idstruttura);
                // For an unknown structure the result is returned with ListaPeriodi and
                // ListaEsenzioni left unset, not as empty lists.
                if (struttura == null)
                    return result;

                GestioneDB.CopiaProprieta(struttura, result);

                // The municipality is reached by following activity → seat → registry, and
                // ComuneLegale is taken. A broken link gives null, and GetEsenzioni then skips the
                // reduction codes.
                result.CodiceComuneAttivita = (from Tatt in ctx.aziendeattivita
                                               join Tsede in ctx.aziendesedi on Tatt.IdSede equals Tsede.Id
                                               join Tanag in ctx.anagrafica on Tsede.IdAnagrafica equals Tanag.Id
                                               where Tatt.Id == struttura.IdAttivita
                                               select Tanag.ComuneLegale).FirstOrDefault();

                result.ListaPeriodi = new ObservableCollection<Perioditassasoggiorno>();
                foreach (var periodo in ctx.struttureperioditassa.Where(x => x.IdStrutturaRicettiva == idstruttura))
                {
                    var tmp = new Perioditassasoggiorno();
                    GestioneDB.CopiaProprieta(periodo, tmp);
                    result.ListaPeriodi.Add(tmp);
                }
            }

            // This call runs after the database context is disposed, because GetEsenzioni opens
            // its own files context.
            result.ListaEsenzioni = GetEsenzioni(result.CodiceComuneAttivita);
            return result;
        }

        #endregion

        #region PAR.C - Operazioni da DB

        /// <summary>
        /// Offers to move a working date that is not today to today, with Yes as the default
        /// button. On Yes, today is saved to row Id 1 and returned. On No, or when the date is
        /// already today, the input comes back unchanged.
        /// </summary>
        public static DateTime ControlloDataLavoro(DateTime datalavoro)
        {
            var result = datalavoro;

            // The comparison includes the time of day. For example, today at 10:30 differs from
            // DateTime.Today (today at 00:00), so the question is still asked.
            if (datalavoro != DateTime.Today)
                if (MessageBox.Show("Vuoi cambiare la data di lavoro?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    result = DateTime.Today;

                    using (var ctx = new LibreriaDBContext())
                    {
                        var prg = ctx.obvitix.FirstOrDefault(x => x.Id == 1);


                        // This assumes the settings row Id 1 already exists, normally created by
                        // GetObviTix.
                        prg!.DataLavoro = result;

                        ctx.SaveChanges();
                    }
                }

            return result;
        }

        /// <summary>
        /// All closures of a structure are gathered under one booking with state "CC" and bridator first
        /// detail row. Each call adds one resource row for the closed room and returns that row's
        /// Id.
        /// </summary>
        public static int ChiusuraCamera(DataContextChiusura dcchiusura)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when the resource Id does not exist.
                var record = ctx.risorse.First(x => x.Id == dcchiusura.IdRisorsa);
                // The resource's own structure overrides the one passed in. The argument object is
                // changed too, so the caller sees the corrected IdStruttura.
                if (record.IdStrutturaRicettiva != dcchiusura.IdStruttura)
                    dcchiusura.IdStruttura = record.IdStrutturaRicettiva;

                // The includes load the detail rows and their resource rows, so the first detail
                // can be reused and extended without further queries.
                var recordprenotazione =
                    ctx.prenotazioni
                        .Include("prenotazionidettaglio")
                        .Include("prenotazionidettaglio.prenotazionirisorse")
                        .FirstOrDefault(x => x.Stato == "CC" && x.IdStrutturaRicettiva == dcchiusura.IdStruttura);

                prenotazioni? record_prenotazione;
                prenotazionidettaglio? record_dettaglio;

                // The first closure of a structure creates the "CC" booking and its single detail,
                // both spanning the requested closure days.
                if (recordprenotazione == null)
                {
                    record_prenotazione = new prenotazioni();
                    record_prenotazione.IdStrutturaRicettiva = dcchiusura.IdStruttura;
                    record_prenotazione.DataInizio = dcchiusura.DallaDataChiusura;
                    record_prenotazione.DataFine = dcchiusura.AllaDataChiusura;
                    record_prenotazione.Descrizione = "Camera Chiusa";
                    record_prenotazione.Stato = "CC";

                    record_dettaglio = new prenotazionidettaglio();
                    record_dettaglio.DataArrivo = dcchiusura.DallaDataChiusura;
                    record_dettaglio.DataPartenza = dcchiusura.AllaDataChiusura;
                    record_dettaglio.Descrizione = dcchiusura.MotivoChiusura;
                    record_prenotazione.prenotazionidettaglio.Add(record_dettaglio);
                    ctx.prenotazioni.Add(record_prenotazione);
                }
                else
                {
                    record_prenotazione = recordprenotazione;
                    record_dettaglio = recordprenotazione.prenotazionidettaglio.First();

                    //Controllo se mi serve ampliare le date di partenza o di arrivo
                    if (record_prenotazione.DataInizio > dcchiusura.DallaDataChiusura)
                        record_prenotazione.DataInizio = dcchiusura.DallaDataChiusura;
                    if (record_dettaglio.DataArrivo > dcchiusura.DallaDataChiusura)
                        record_dettaglio.DataArrivo = dcchiusura.DallaDataChiusura;

                    if (record_prenotazione.DataFine < dcchiusura.AllaDataChiusura)
                        record_prenotazione.DataFine = dcchiusura.AllaDataChiusura;
                    if (record_dettaglio.DataPartenza < dcchiusura.AllaDataChiusura)
                        record_dettaglio.DataPartenza = dcchiusura.AllaDataChiusura;
                }

                //Aggiungo dettaglio prenotazionerisorse
                var recordPrenotazioneRisorsa = new prenotazionirisorse();
                recordPrenotazioneRisorsa.IdRisorsa = dcchiusura.IdRisorsa;
                recordPrenotazioneRisorsa.NoteGovernante = dcchiusura.MotivoChiusura;
                recordPrenotazioneRisorsa.DataInizio = dcchiusura.DallaDataChiusura;
                recordPrenotazioneRisorsa.DataFine = dcchiusura.AllaDataChiusura;

                // Adding the row to the detail's collection is enough for it to be inserted on
                // save, with its detail link set.
                record_dettaglio.prenotazionirisorse.Add(recordPrenotazioneRisorsa);
                // This save assigns the database Ids that the history row and the return value
                // read below.
                GestioneDB.Salvadati(ctx);

                //Storico
                var storicoprenotazione = new storicoprenotazioni();
                // The history row is added before its fields are filled in. That works because
                // nothing is written until the next Salvadati.
                ctx.storicoprenotazioni.Add(storicoprenotazione);
                storicoprenotazione.IdPrentotazione = record_prenotazione.Id;
                storicoprenotazione.DataModifica = DateTime.Now;
                storicoprenotazione.Utente = InfoGlobali.CodiceUtente;
                storicoprenotazione.Annotazioni = "Chiusura";
                storicoprenotazione.DataInizio = dcchiusura.DallaDataChiusura;
                storicoprenotazione.Datafine = dcchiusura.AllaDataChiusura;
                storicoprenotazione.IdRisorsaChiusuraRiapertura = dcchiusura.IdRisorsa;

                GestioneDB.Salvadati(ctx);

                // This Id was assigned by the first save, not the second one.
                return recordPrenotazioneRisorsa.Id;
            }
        }

        #region Metodi Statici di uso esterno
        /// <summary>
        /// Returns the cash-register department for a VAT code, or 0 when none is found. The VAT
        /// code's own department, when set and not zero, is the base value. For an 11-character
        /// serial, an "RTREPSTR" parameter row for the serial, structure and VAT code replaces it.
        /// </summary>
        internal static int GetRepartoIva(string codiceIva, int idstrutturaricettiva, string rtmatricola)
        {
            var reparto = 0;

            using (var ctx = new LibreriaDBContext())
            {
                var codiceiva = ctx.codiciiva.FirstOrDefault(x => x.Codice == codiceIva);
                if (codiceiva != null)
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.RepartoRegistratoreCassa))
                        reparto = codiceiva.RepartoRegistratoreCassa.Value;

                //Verifico se nelle tabelle parametri è diverso
                if (!string.IsNullOrEmpty(rtmatricola) && rtmatricola.Length == 11)
                {
                    var chiave = ChiaveRepartoRegistratore(rtmatricola, idstrutturaricettiva, codiceIva);
                    var tabpar = ctx.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "RTREPSTR" && x.Codice == chiave);

                    if (tabpar != null && !string.IsNullOrEmpty(tabpar.Valori))
                        reparto = Convert.ToInt32(tabpar.Valori);
                }
            }
            return reparto;
        }
        /// <summary>
        /// Same lookup as GetRepartoIva, but it starts from the structure's tourist-tax VAT code.
        /// Here the parameter override is consulted only when that code has a non-zero department,
        /// so 0 is returned even if an "RTREPSTR" row exists.
        /// </summary>
        internal static int GetRepartoIvaTax(int idstruttura, string rtmatricola)
        {
            var reparto = 0;
            using (var ctx = new LibreriaDBContext())
            {
                var struttura = ctx.strutturericettive.FirstOrDefault(x => x.Id == idstruttura);
                if (struttura != null && !string.IsNullOrEmpty(struttura.CodiceIvaTassaSoggiorno))
                {
                    var codiceiva = ctx.codiciiva.FirstOrDefault(x => x.Codice == struttura.CodiceIvaTassaSoggiorno);
                    if (codiceiva != null && !Libreria.FunzioniNumeriche.IsNullOrZero(codiceiva.RepartoRegistratoreCassa))
                    {
                        reparto = codiceiva.RepartoRegistratoreCassa.Value;

                        if (!string.IsNullOrEmpty(rtmatricola) && rtmatricola.Length == 11)
                        {
                            var chiave = ChiaveRepartoRegistratore(rtmatricola, idstruttura, codiceiva.Codice);
                            var tabpar = ctx.tabellaparametri.FirstOrDefault(x => x.TipoTabella == "RTREPSTR" && x.Codice == chiave);

                            if (tabpar != null && !string.IsNullOrEmpty(tabpar.Valori))
                                reparto = Convert.ToInt32(tabpar.Valori);
                        }
                    }
                }

            }
            return reparto;
        }

        /// <summary>The tabellaparametri "RTREPSTR" key of a register serial, structure and VAT code.</summary>
        internal static string ChiaveRepartoRegistratore(string rtmatricola, int idstruttura, string codiceiva)
        {
            // Example: serial "ABCDEFGHIJK", structure 7 and code "22" give "ABCDEFGHIJK00722".
            // Shorter serials are padded with spaces to 11 characters. Structure Ids above 999
            // take more than three digits, which shifts the VAT code in the key.
            return rtmatricola.PadRight(11) + idstruttura.ToString("000") + codiceiva;
        }

        public static string GetSuffissoRicevute(int idstruttura)
        {
            var result = string.Empty;
            using (var ctx = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when the structure does not exist.
                var records = ctx.strutturericettive.First(x => x.Id == idstruttura);

                result = records.SuffissoRicevute;
            }
            return result;
        }

        /// <summary>
        /// Loads the bookings assembly at run time and calls its AggiornaStorico(int) on a
        /// view-model instance built around a provider instance. Every failure is caught and shown
        /// to the user, so this method never throws to its caller.
        /// </summary>
        public static void AggiornaStorico(int idprenotazione)
        {
            try
            {
                var dllName = @".\prenotazioni.dll";
                // In debug mode the path is built from the current directory and the InfoGlobali
                // debug path and framework. Otherwise it is relative to the current directory.
                if (InfoGlobali.ModalitaDebug)
                    dllName = Environment.CurrentDirectory + InfoGlobali.PathDebug + @"Hotel\Prenotazioni\bin\debug\" + InfoGlobali.Framework + "Prenotazioni.dll";
                Assembly? _assembly = Assembly.LoadFrom(dllName);
                AppDomain.CurrentDomain.Load(_assembly.GetName());
                Type? prvType = null;
                Type? pvvType = null;

                // Types are matched by substring of their full name. The loop stops as soon as
                // both a view type and a provider type have been found.
                foreach (var _type in _assembly.GetTypes())
                {
                    if (_type.FullName.Contains("PrenotazioniVVM"))
                        prvType = _type;
                    if (_type.FullName.Contains("PrenotazioniProvider"))
                        pvvType = _type;
                    if (prvType != null && pvvType != null)
                        break;
                }

                // When either type was not found, Activator.CreateInstance or GetMethod receives
                // null and throws. The catch below handles it.
                var providers = Activator.CreateInstance(pvvType);
                var act = prvType.GetMethod("AggiornaStorico", new Type[] { typeof(int) });

                var parameters = new List<object>();
                parameters.Add(providers);
                // The view type's constructor must accept the provider instance as bridator only
                // argument. The method called on it must take a single int.
                var view = Activator.CreateInstance(prvType, parameters.ToArray());

                parameters.Clear();
                parameters.Add(idprenotazione);
                act.Invoke(view, parameters.ToArray());
            }
            catch (Exception ex)
            {
                // Reflection wraps an exception thrown by the invoked method in
                // TargetInvocationException, so the inner message is the meaningful one when
                // present.
                MessageBox.Show(ex.InnerException != null ? ex.InnerException.Message : ex.Message);
            }
        }
        /// <summary>
        /// Sets the coach time on detail rows tied to the flight whose departure date has not yet
        /// passed and whose booking is in state "CO" or "CK". "A" selects details by arrival flight
        /// and "P" by departure flight. Any other type changes nothing.
        /// </summary>
        public static void AggiornaOrarioVoliPrenotazioni(int idvolo, string tipo, TimeSpan coachOraInizio)
        {
            using (var ctx = new LibreriaDBContext())
            {
                switch (tipo)
                {
                    case "A":
                        // The Ids are collected first, and each row is then loaded and saved one
                        // at a time. Every row is committed on bridator own, so a failure partway
                        // leaves the earlier rows updated.
                        var lstarr = (from Tdet in ctx.prenotazionidettaglio
                                      join Tpren in ctx.prenotazioni on Tdet.IdPrenotazione equals Tpren.Id
                                      where Tdet.IdVoloArrivo == idvolo
                                            && Tdet.DataPartenza >= DateTime.Now
                                            && (Tpren.Stato == "CO" || Tpren.Stato == "CK")
                                      select Tdet.Id).ToList();
                        foreach (var itema in lstarr)
                        {
                            var record = ctx.prenotazionidettaglio.First(x => x.Id == itema);
                            record.OraArrivo = coachOraInizio;
                            ctx.SaveChanges();
                        }
                        break;
                    case "P":
                        // Same selection as the "A" case, but through IdVoloPartenza.
                        var lstpar = (from Tdet in ctx.prenotazionidettaglio
                                      join Tpren in ctx.prenotazioni on Tdet.IdPrenotazione equals Tpren.Id
                                      where Tdet.IdVoloPartenza == idvolo
                                            && Tdet.DataPartenza >= DateTime.Now
                                            && (Tpren.Stato == "CO" || Tpren.Stato == "CK")
                                      select Tdet.Id).ToList();
                        foreach (var itemp in lstpar)
                        {
                            var record = ctx.prenotazionidettaglio.First(x => x.Id == itemp);
                            record.OraArrivo = coachOraInizio;
                            ctx.SaveChanges();
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// True when at least one detail of a "CO" or "CK" booking uses the flight and its
        /// departure is not yet past. Unlike the update method, every type other than "A", null
        /// included, is treated as departure.
        /// </summary>
        public static bool EsistePrenotazioneVolo(int idvolo, string tipo)
        {
            var result = false;

            using (var ctx = new LibreriaDBContext())
            {
                switch (tipo)
                {
                    case "A":
                        var lstarr = (from Tprendett in ctx.prenotazionidettaglio
                                      join Tpren in ctx.prenotazioni on Tprendett.IdPrenotazione equals Tpren.Id
                                      where Tprendett.IdVoloArrivo == idvolo
                                            && Tprendett.DataPartenza >= DateTime.Now
                                            && (Tpren.Stato == "CO" || Tpren.Stato == "CK")
                                      select new { Tprendett, Tpren }).FirstOrDefault();
                        if (lstarr != null)
                            result = true;
                        break;
                    default:
                        var lstpar = (from Tprendett in ctx.prenotazionidettaglio
                                      join Tpren in ctx.prenotazioni on Tprendett.IdPrenotazione equals Tpren.Id
                                      where Tprendett.IdVoloPartenza == idvolo
                                            && Tprendett.DataPartenza >= DateTime.Now
                                            && (Tpren.Stato == "CO" || Tpren.Stato == "CK")
                                      select new { Tprendett, Tpren }).FirstOrDefault();
                        if (lstpar != null)
                            result = true;
                        break;
                }
            }

            return result;
        }
        #endregion
        #region Metodi di competenza interna
        /// <summary>
        /// False when no user matches the license and current user code, or when that user has the
        /// price-edit lock set. A null lock still allows editing.
        /// </summary>
        public static bool VerificaAbilitazioneModificaPrezzi()
        {
            // Convert.ToInt32 throws when LicenzaUso is not numeric; debug mode then replaces the
            // value with license 9999.
            var licenza = Convert.ToInt32(InfoGlobali.LicenzaUso);
            if (InfoGlobali.ModalitaDebug)
                licenza = 9999;
            var result = true;
            using (var ctx = new LibreriaSystemContext())
            {
                var utente = ctx.utenti.FirstOrDefault(x => x.LicenzaUso == licenza && x.Codice == InfoGlobali.CodiceUtente);
                if (utente == null || utente.swDisabilitaModificaPrezzi == true)
                    result = false;
            }

            return result;
        }

        /// <summary>
        /// Compares the stored working date with the argument exactly, time included. It reads row
        /// Id 1 directly, so a date set by datalavoro.txt in GetObviTix is not considered.
        /// </summary>
        public static bool swDataLavorovalida(DateTime data)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var dg = ctx.obvitix.FirstOrDefault(x => x.Id == 1);
                var datalav = dg!.DataLavoro;
                return datalav == data;
            }
        }

        /// <summary>
        /// Reopens a closed room from the given day on, the reverse of ChiusuraCamera: each closure
        /// row of the room (bookings in state "CC") that starts on or after that day is removed,
        /// one that runs past it now ends the day before. The reopening is written to the booking
        /// history.
        /// </summary>
        public static void RiapriCamera(int idrisorsa, DateTime data)
        {
            // Removing the time makes "from this day on" start at midnight of the given day.
            var giorno = data.Date;
            using (var ctx = new LibreriaDBContext())
            {
                // Only closure rows still running on or after the day are loaded. For example,
                // with reopening day 6, a row for days 3–10 is cut to days 3–5, and a row for days
                // 8–12 is removed.
                var righe = ctx.prenotazionirisorse
                    .Include("prenotazionidettaglio")
                    .Include("prenotazionidettaglio.prenotazioni")
                    .Where(x => x.IdRisorsa == idrisorsa && x.prenotazionidettaglio.prenotazioni.Stato == "CC" && x.DataFine >= giorno)
                    .ToList();
                if (righe.Count == 0)
                    return;

                // The history row goes to the booking of the first row found. The booking and
                // detail dates themselves are not narrowed.
                var prenotazione = righe.First().prenotazionidettaglio.prenotazioni;
                // Taken before the loop changes the rows, so the history records where the closure
                // used to end.
                var finechiusura = righe.Max(x => x.DataFine);
                foreach (var riga in righe)
                {
                    // A row without a start date is treated as starting on or after the day, so it
                    // is removed instead of cut.
                    if (riga.DataInizio == null || riga.DataInizio >= giorno)
                        ctx.prenotazionirisorse.Remove(riga);
                    else
                        riga.DataFine = giorno.AddDays(-1);
                }
                // The row changes are saved before the history row is added.
                GestioneDB.Salvadati(ctx);

                //Storico
                var storicoprenotazione = new storicoprenotazioni();
                ctx.storicoprenotazioni.Add(storicoprenotazione);
                storicoprenotazione.IdPrentotazione = prenotazione.Id;
                storicoprenotazione.DataModifica = DateTime.Now;
                storicoprenotazione.Utente = InfoGlobali.CodiceUtente;
                storicoprenotazione.Annotazioni = "Riapertura";
                storicoprenotazione.DataInizio = giorno;
                storicoprenotazione.Datafine = finechiusura;
                storicoprenotazione.IdRisorsaChiusuraRiapertura = idrisorsa;
                GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// True when no booking but the given one holds the resource on any day from datainizio to
        /// datafine (both included). Cancelled bookings ("CA") don't count; closures ("CC") do. A
        /// resource row without dates holds the resource for its detail's stay, from the arrival
        /// to the night before the departure.
        /// </summary>
        public static bool ControlloRisorsa(int idprenotazione, int idrisorsa, DateTime datainizio, DateTime datafine)
        {
            // Both bounds are reduced to whole days, so the check works on calendar days only.
            var inizio = datainizio.Date;
            var fine = datafine.Date;
            using (var ctx = new LibreriaDBContext())
            {
                // The database filter is coarse: it keeps rows whose departure day equals the
                // start day. The exact check below trims this.
                var righe = ctx.prenotazionirisorse
                    .Where(x => x.IdRisorsa == idrisorsa
                                && x.prenotazionidettaglio.IdPrenotazione != idprenotazione
                                && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                                && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) <= fine
                                && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= inizio)
                    .Select(x => new { x.DataInizio, x.DataFine, x.prenotazionidettaglio.DataArrivo, x.prenotazionidettaglio.DataPartenza })
                    .ToList();
                // Worked case: another booking arrives on day 1 and leaves on day 5, with no
                // resource dates, so it holds days 1–4. A check for days 5–7 passes the query (5 ≥
                // 5), but the in-memory test gives 4 ≥ 5 = false, so the resource is free.
                return !righe.Any(x => PeriodoImpegnato(x.DataInizio ?? x.DataArrivo, x.DataFine ?? x.DataPartenza.AddDays(-1), inizio, fine));
            }
        }

        /// <summary>True when the days from inizio to fine meet the days from datainizio to datafine.</summary>
        internal static bool PeriodoImpegnato(DateTime inizio, DateTime fine, DateTime datainizio, DateTime datafine)
        {
            // Both ranges include their end days. For example, days 1–4 and days 4–6 meet on day
            // 4, so this returns true.
            return inizio.Date <= datafine.Date && fine.Date >= datainizio.Date;
        }

        /// <summary>
        /// Checks a document number of the "CASSA" numbering before it is used: "D" when a document
        /// of the same series (year, sectional and type, credit notes with the invoices unless
        /// they have their own numbering) of the company and activity already has it, "S" when
        /// the number before it is missing, "" when it is right.
        /// </summary>
        public static string ControlloNumerazione(int codiceazienda, int codiceattivita, int anno, int sezionale, string tipodocumento, int numerodocumento, bool? swnumerazionenc)
        {
            var tipi = TipiSerie(tipodocumento, swnumerazionenc);
            List<int> numeri;
            using (var ctx = new LibreriaDBContext())
            {
                // The company's structures are loaded into memory, then filtered by activity code.
                // That filter runs one query per structure through CodiceAttivita, which needs the
                // context still open.
                var idstrutture = (from s in ctx.strutturericettive
                                   join a in ctx.aziende on s.IdAzienda equals a.Id
                                   where a.Codice == codiceazienda
                                   select new { s.Id, s.IdAttivita }).ToList()
                    .Where(s => CodiceAttivita(ctx, s.IdAttivita) == codiceattivita)
                    .Select(s => s.Id)
                    .ToList();

                // Only the number itself and the one before it are fetched, which is all
                // EsitoNumerazione needs. The year comes from DataDocumento.
                numeri = ctx.cassa
                    .Where(x => idstrutture.Contains(x.IdStrutturaRicettiva) && x.DataDocumento.Year == anno && x.Sezionale == sezionale
                                && tipi.Contains(x.TipoDocumento)
                                && (x.NumeroDocumento == numerodocumento || x.NumeroDocumento == numerodocumento - 1))
                    .Select(x => x.NumeroDocumento)
                    .ToList();
            }
            return EsitoNumerazione(numerodocumento, numeri);
        }

        /// <summary>
        /// Returns 0 both for no activity and for a missing one. A requested activity code of 0
        /// therefore also matches structures without an activity.
        /// </summary>
        private static int CodiceAttivita(LibreriaDBContext ctx, int? idattivita)
        {
            if (idattivita == null)
                return 0;
            var attivita = ctx.aziendeattivita.FirstOrDefault(x => x.Id == idattivita);
            return attivita == null ? 0 : attivita.Codice;
        }

        /// <summary>The document types that share the numbering series of the given type.</summary>
        internal static List<string> TipiSerie(string tipodocumento, bool? swnumerazionenc)
        {
            // When the type maps to another series, both the type and that series are listed. When
            // it is its own series and "NC" maps to the same series, "NC" joins the list.
            // Otherwise the list holds only the type.
            var serie = VarieHotel.TipoDocumento(tipodocumento, swnumerazionenc);
            var tipi = new List<string> { tipodocumento };
            if (serie != tipodocumento)
                tipi.Add(serie);
            else if (VarieHotel.TipoDocumento("NC", swnumerazionenc) == serie && tipodocumento != "NC")
                tipi.Add("NC");
            return tipi;
        }

        /// <summary>"D" when the number is among those already used, "S" when the one before it (from 2 on) is not, else "".</summary>
        internal static string EsitoNumerazione(int numerodocumento, ICollection<int> numeriusati)
        {
            // A duplicate is reported first. For example, with used numbers {8}, number 8 gives
            // "D" even when 7 is missing. With {7}, number 8 gives "". With nothing used, 8 gives
            // "S", and 1 gives "" because it has no predecessor.
            if (numeriusati.Contains(numerodocumento))
                return "D";
            if (numerodocumento > 1 && !numeriusati.Contains(numerodocumento - 1))
                return "S";
            return string.Empty;
        }

        /// <summary>
        /// True when the guest (booking component) is in the house: checked in and not yet gone.
        /// </summary>
        public static bool VerificaPresenzaOspiteInCasa(int idcomponente)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var componente = ctx.prenotazionicomponenti.FirstOrDefault(x => x.Id == idcomponente);
                // A missing component or a null presence flag both count as not in the house.
                return componente != null && componente.swPresente == true;
            }
        }

        /// <summary>
        /// The invoice header's report parameters of the current structure: its header and footer
        /// logos (as file addresses, for the report's external images) and whether the company
        /// data are left out of the invoice.
        /// </summary>
        public static List<ParametriIntestazioneFattura> GetParametriIntestazioneFattura()
        {
            var result = new List<ParametriIntestazioneFattura>();
            using (var ctx = new LibreriaDBContext())
            {
                // Without a current structure, the one with the lowest Id is used. When the
                // current Id does not exist, struttura is null, so both logos are empty strings
                // and the flag reads "False".
                var struttura = InfoGlobali.IdStrutturaRicettivaCorrente.HasValue
                    ? ctx.strutturericettive.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente.Value)
                    : ctx.strutturericettive.OrderBy(x => x.Id).FirstOrDefault();
                // The list always holds these three entries in this order. The flag is written as
                // bool.ToString, giving "True" or "False".
                result.Add(new ParametriIntestazioneFattura { Nome = "LogoIntestazioneFattura", Valore = IndirizzoImmagine(struttura?.LogoIntestazioneFattura) });
                result.Add(new ParametriIntestazioneFattura { Nome = "LogoPiedeFattura", Valore = IndirizzoImmagine(struttura?.LogoPiedeFattura) });
                result.Add(new ParametriIntestazioneFattura { Nome = "swEsclusioneDatiAziendaFattura", Valore = (struttura?.swEsclusioneDatiAziendaFattura == true).ToString() });
            }
            return result;
        }

        internal static string IndirizzoImmagine(string percorso)
        {
            if (string.IsNullOrEmpty(percorso))
                return string.Empty;
            // A relative path is resolved against the process's current directory before being
            // turned into an absolute file URI string.
            return new Uri(Path.GetFullPath(percorso)).AbsoluteUri;
        }

        #endregion
        #endregion

        #endregion
    }
}
