/*
 * Stores, lists and marks as read the memos (memorandum records) that technicians share, each in
 * its own short-lived LibreriaDBContext. CreaComunicazione and AggiornaMemorandum write new memos
 * with their recipients. MostraMemorandum reads them back for the current technician, or for an
 * automatic technician created on demand. It filters by recipient type, expands recurring memos
 * into one entry per matching day up to today, and drops entries already read.
 * GetNuoveComunicazioni reuses that list and keeps a timestamp in InfoGlobali between calls to
 * report only what is new. AggiornaLettura adds the read records that later hide memos from
 * MostraMemorandum.
 */
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;

namespace Libreria.Comunicazioni
{
    public static class Comunicazioni
    {
        /// <summary>
        /// Crea un messaggio di comunicazione, inoltrato a tutti i tecnici autorizzati a riceverlo
        /// </summary>
        /// <param name="fonte">Il tipo di comunicazione (testo breve da decodificare in un'enum</param>
        /// <param name="oggetto">Oggetto della comunicazione</param>
        /// <param name="corpo">Informazioni</param>
        /// <param name="swsolonuove">Indica la possibilità di inviare solo le comunicazioni senza alcun destinatario sul gestionale. False=inviare sempre, True=inviare solo le comunicazioni che non abbiamo nessun destinatario</param>
        public static void CreaComunicazione(string fonte, string oggetto, string corpo, bool swsolonuove)
        {
            // Uses tipo "E" by default. MostraMemorandum skips Tipo "E", so memos created through
            // this overload never show in its list.
            creacomunicazione(fonte, oggetto, corpo, swsolonuove, "E");
        }

        public static void CreaComunicazione(string fonte, string oggetto, string corpo, bool swsolonuove, string tipo)
        {
            creacomunicazione(fonte, oggetto, corpo, swsolonuove, tipo);
        }

        /// <summary>
        /// Recipients are every technician whose AbilitazioniNotifiche contains fonte. If none
        /// match, the memo is still saved, with an empty recipient list.
        /// </summary>
        private static void creacomunicazione(string fonte, string oggetto, string corpo, bool swsolonuove, string tipo)
        {
            // With swsolonuove set, a memo is not created when any memo with the same Provenienza
            // has no read records yet. Once one of them is read, the next call creates a new memo
            // again.
            if (swsolonuove)
            {
                using (LibreriaDBContext db = new())
                {
                    // Include loads memorandumletture, so the zero-count test applies to the
                    // related read rows.
                    if (db.memorandum.Include("memorandumletture").FirstOrDefault(x => x.Provenienza == fonte && x.memorandumletture.Count == 0) != null)
                    {
                        return;
                    }
                }
            }
            using (LibreriaDBContext db = new())
            {
                // Technicians with a null AbilitazioniNotifiche are left out of the query, so the
                // Contains call below never runs on null.
                var q = from x in db.tecnici
                        where x.AbilitazioniNotifiche != null
                        select x;

                var record = new memorandum();

                foreach (var r in q.ToList())
                {
                    if (r.AbilitazioniNotifiche.Contains(fonte))
                    {
                        record.memorandumdestinatari.Add(new memorandumdestinatari { IdDestinatario = r.Id });
                    }
                }

                record.Tipo = tipo;
                // "G" marks the memo for everyone. MostraMemorandum skips its per-technician
                // recipient check for this value.
                record.TipoDestinatari = "G";
                record.Corpo = corpo;
                record.Oggetto = oggetto;
                // No sender technician, so MostraMemorandum shows the memo with Direzione "E", and
                // GetNuoveComunicazioni counts it as an automatic communication.
                record.IdTecnico = null;
                record.DataOraRegistrazione = DateTime.Now;
                // With swConfermaUnica set, one read by any technician hides a dated memo's entry
                // for that day from everyone.
                record.swConfermaUnica = true;
                db.memorandum.Add(record);
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Saves a memo built elsewhere as a new row, never an update of an existing one, together
        /// with its recipients and their email addresses.
        /// </summary>
        public static void AggiornaMemorandum(Memorandum memorandumpassato)
        {
            using (LibreriaDBContext db = new())
            {
                var record = new memorandum();
                GestioneDB.CopiaProprieta(memorandumpassato, record);

                foreach (var c in memorandumpassato.ListaDestinatari)
                    record.memorandumdestinatari.Add(new memorandumdestinatari { IdDestinatario = c.IdDestinatario, IndirizzoEmail = c.IndirizzoEmail });

                db.memorandum.Add(record);
                // The save comes first because the new record.Id names the copied attachment
                // further down.
                db.SaveChanges();

                // The attachment is copied to the shared server folder only for this LicenzaUso
                // value. In every other case only the database row is written.
                if (InfoGlobali.LicenzaUso == "21")
                {
                    // Se c'è un allegato lo porto sul server
                    if (!string.IsNullOrEmpty(memorandumpassato.Allegati))
                    {
                        if (File.Exists(memorandumpassato.Allegati))
                        {
                            string sDirectory = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\allegatiemail";
                            if (!Directory.Exists(sDirectory))
                                Directory.CreateDirectory(sDirectory);

                            // For example, record.Id 57 and an attachment ending in ".pdf" give
                            // "\\server\share\allegatiemail\57.pdf", with the server and share
                            // names taken from InfoGlobali.
                            string sFilename = sDirectory + "\\" + record.Id.ToString() + Path.GetExtension(memorandumpassato.Allegati);

                            // File.Copy without an overwrite flag throws if a file with that name
                            // already exists. The memo row is already saved by then and stays
                            // saved.
                            File.Copy(memorandumpassato.Allegati, sFilename);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Gives the fallback technician id used when InfoGlobali.TecnicoUtente is null. The first
        /// call may insert the technician row.
        /// </summary>
        private static int getIdTecnicoAutomatico()
        {
            using (LibreriaDBContext db = new())
            {
                // The automatic technician is the first one with Tipo 0. It is created together
                // with bridator own anagrafica record when none exists.
                var q = db.tecnici.FirstOrDefault(x => x.Tipo == 0);
                if (q == null)
                {
                    q = new tecnici();
                    q.Tipo = 0;
                    // getIdAnagraficaTecnico saves the anagrafica in its own context before this
                    // technician is added, so the IdAnagrafica it returns is already a real id.
                    q.IdAnagrafica = getIdAnagraficaTecnico();
                    db.tecnici.Add(q);
                    db.SaveChanges();
                }
                return q.Id;
            }
        }

        private static int getIdAnagraficaTecnico()
        {
            using (LibreriaDBContext db = new())
            {
                var record = new anagrafica();
                record.RagionprineVane = "Tecnico Automatico";
                record.TipoSoggetto = "10";
                db.anagrafica.Add(record);
                db.SaveChanges();
                // Id is read after SaveChanges, once the database has assigned it.
                return record.Id;
            }
        }

        /// <summary>
        /// Builds the memos to show to the current technician, one entry per memo or, for dated
        /// memos, one per matching unread day.
        /// </summary>
        public static ObservableCollection<Memorandum> MostraMemorandum()
        {
            var par = new
            {
                idTecnico = InfoGlobali.TecnicoUtente ?? getIdTecnicoAutomatico(),
                oggi = DateTime.Now.Date,
                datainiziale = new DateTime(2023, 1, 1)
            };

            ObservableCollection<Memorandum> listamemo = new();

            using (LibreriaDBContext db = new())
            {
                // The query keeps memos that are not emails, not from the "RL"/"RLV" sources, and
                // either undated or started between the fixed lower bound and today, with no end
                // or an end not before today.
                var q = (from Tmemo in db.memorandum
                         where Tmemo.Tipo != "E"
                         && Tmemo.Provenienza != "RL" && Tmemo.Provenienza != "RLV"
                         && (Tmemo.Data == null || (Tmemo.Data <= par.oggi && Tmemo.Data >= par.datainiziale))
                         && (Tmemo.DataFine == null || Tmemo.DataFine >= par.oggi)
                         select new
                         {
                             memo = Tmemo,
                             idanagrafica = (Tmemo.tecnici != null) ? (int?)Tmemo.tecnici.IdAnagrafica : (int?)null,
                             Destinatari = Tmemo.memorandumdestinatari,
                             Letture = Tmemo.memorandumletture,
                         });

                // If this technician row is not found, the recipient checks below are skipped and
                // every memo passes them.
                var tecnico = db.tecnici.FirstOrDefault(x => x.Id == par.idTecnico);

                foreach (var result in q.ToList())
                {
                    bool swaggiungere = true;

                    // Prima verifica per vedere se riguarda il tecnico corrente
                    if (swaggiungere && result.memo.TipoDestinatari != "G" && tecnico != null)
                    {
                        if (result.memo.TipoDestinatari == "P")
                        {
                            if (result.memo.IdTecnico != par.idTecnico)
                            {
                                swaggiungere = false;
                            }
                        }
                        else if (result.memo.TipoDestinatari == "C")
                        {
                            if (result.Destinatari.FirstOrDefault(x => x.IdDestinatario == tecnico.Tipo) == null)
                            {
                                swaggiungere = false;
                            }
                        }
                        else if (result.memo.TipoDestinatari == "T")
                        {
                            if (result.Destinatari.FirstOrDefault(x => x.IdDestinatario == par.idTecnico) == null)
                            {
                                swaggiungere = false;
                            }
                        }
                    }

                    // Verifica sui giorni della settimana

                    if (swaggiungere)
                    {
                        // A memo with a date is walked one day at a time. One without a date is
                        // shown once, depending on who wrote it and whether it was read.
                        if (!FunzioniNumeriche.IsNullOrZero(result.memo.Data))
                        {
                            DateTime da = result.memo.Data.Value;
                            // Without DataFine the range is just the single day Data. Days after
                            // today are walked too but never added, because of the check below.
                            DateTime a = da;

                            if (!FunzioniNumeriche.IsNullOrZero(result.memo.DataFine))
                                a = result.memo.DataFine.Value;

                            for (DateTime giorno = da; giorno <= a; giorno = giorno.AddDays(1))
                            {
                                bool sw = false;

                                // Recurrence by TipoRicorrenza: "G" is every day or the flagged
                                // weekdays, "S" is Data's weekday, "M" is Data's day of month, "A"
                                // is Data's day and month, any other value is every day.
                                switch (result.memo.TipoRicorrenza)
                                {
                                    case "G":
                                        if (result.memo.swTutti.GetValueOrDefault())
                                        {
                                            sw = true;
                                        }
                                        else
                                        {
                                            if (giorno.DayOfWeek == DayOfWeek.Monday && result.memo.swLunedi.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Tuesday && result.memo.swMartedi.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Wednesday && result.memo.swMercoledi.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Thursday && result.memo.swGiovedi.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Friday && result.memo.swVenerdi.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Saturday && result.memo.swSabato.GetValueOrDefault()) sw = true;
                                            else if (giorno.DayOfWeek == DayOfWeek.Sunday && result.memo.swDomenica.GetValueOrDefault()) sw = true;
                                        }

                                        // The holiday exclusion applies only to "G" recurrences.
                                        if (result.memo.swEscludiFestivi.GetValueOrDefault() && Varie.GiornoFestivo(giorno))
                                        {
                                            sw = false;
                                        }

                                        break;

                                    case "S":
                                        // For example, Data on a Monday the 1st and DataFine on
                                        // the 15th gives the 1st, the 8th and the 15th.
                                        if (giorno.DayOfWeek == da.DayOfWeek)
                                        {
                                            sw = true;
                                        }

                                        break;

                                    case "M":
                                        // A Data on day 31 matches only in months that have a 31st
                                        // day.
                                        if (giorno.Day == da.Day)
                                        {
                                            sw = true;
                                        }

                                        break;

                                    case "A":
                                        if (giorno.Day == da.Day && giorno.Month == da.Month)
                                        {
                                            sw = true;
                                        }

                                        break;

                                    default:
                                        sw = true;

                                        break;
                                }

                                if (sw && giorno <= par.oggi)
                                {
                                    bool swletto = true;

                                    // With swConfermaUnica, a read by anyone on that day hides the
                                    // entry for everyone. Otherwise only the current technician's
                                    // own read for that day hides it.
                                    if (result.memo.swConfermaUnica.GetValueOrDefault())
                                    {
                                        if (result.Letture.FirstOrDefault(x => x.Data == giorno) != null)
                                        {
                                            swletto = false;
                                        }
                                    }
                                    else
                                    {
                                        if (result.Letture.FirstOrDefault(x => x.IdTecnico == par.idTecnico && x.Data == giorno) != null)
                                        {
                                            swletto = false;
                                        }
                                    }

                                    if (swletto)
                                    {
                                        var memo = new Memorandum();
                                        // Each entry is a separate copy, so a memo recurring on
                                        // three unread days adds three Memorandum objects that
                                        // differ in Giorno.
                                        GestioneDB.CopiaProprieta(result.memo, memo);
                                        if (result.idanagrafica != null) memo.Mittente = GetAnagrafica((int)result.idanagrafica);
                                        memo.Giorno = giorno;

                                        // Direzione is "P" for the technician's own "P" memo, "U"
                                        // for the technician's other own memos, and "E" for memos
                                        // from anyone else, including those with a null IdTecnico.
                                        if (result.memo.IdTecnico == par.idTecnico)
                                        {
                                            if (result.memo.TipoDestinatari == "P")
                                                memo.Direzione = "P";
                                            else
                                                memo.Direzione = "U";
                                        }
                                        else
                                            memo.Direzione = "E";

                                        if (result.memo.Tipo == "A") memo.DescrizioneTipo = "APPUNTAMENTO";
                                        else if (result.memo.Tipo == "C") memo.DescrizioneTipo = "COMUNICAZIONE";
                                        else if (result.memo.Tipo == "E") memo.DescrizioneTipo = "EMAIL";

                                        // Shows only the first five characters of the time's text,
                                        // so a value printing as 09:30:00 becomes 09:30.
                                        if (!FunzioniNumeriche.IsNullOrZero(result.memo.Ora)) memo.DescrizioneOra = result.memo.Ora.Value.ToString()[..5];
                                        if (!FunzioniNumeriche.IsNullOrZero(result.memo.OraFine)) memo.DescrizioneOraFine = result.memo.OraFine.Value.ToString()[..5];

                                        // swLetto counts only the current technician's read on
                                        // this day, even when a read by someone else already hid
                                        // other entries.
                                        if (result.Letture.FirstOrDefault(x => x.IdTecnico == par.idTecnico && x.Data == giorno) != null) memo.swLetto = true;

                                        foreach (var dest in result.Destinatari)
                                        {
                                            var elem = new Memorandumdestinatari();
                                            GestioneDB.CopiaProprieta(dest, elem);
                                            memo.ListaDestinatari.Add(elem);
                                        }

                                        foreach (var dest in result.Letture)
                                        {
                                            var elem = new Memorandumletture();
                                            GestioneDB.CopiaProprieta(dest, elem);
                                            memo.ListaLetture.Add(elem);
                                        }

                                        listamemo.Add(memo);
                                    }
                                }
                            }
                        }
                        else
                        {
                            // Verifica letto
                            bool swdamostrare;
                            // Undated memos: someone else's memo is shown until the current
                            // technician reads it. The technician's own memo is shown only on the
                            // day it was registered, whether or not it was read.
                            if (result.memo.IdTecnico != par.idTecnico || result.memo.DataOraRegistrazione.Date != par.oggi)
                                swdamostrare = result.memo.IdTecnico != par.idTecnico && result.Letture.FirstOrDefault(x => x.IdTecnico == par.idTecnico) == null;
                            else
                                swdamostrare = true;

                            if (swdamostrare)
                            {
                                var memo = new Memorandum();
                                GestioneDB.CopiaProprieta(result.memo, memo);
                                if (result.idanagrafica != null) memo.Mittente = GetAnagrafica((int)result.idanagrafica);

                                if (result.memo.IdTecnico == par.idTecnico)
                                {
                                    if (result.memo.TipoDestinatari == "P")
                                        memo.Direzione = "P";
                                    else
                                        memo.Direzione = "U";
                                }
                                else
                                    memo.Direzione = "E";

                                if (result.memo.Tipo == "A") memo.DescrizioneTipo = "APPUNTAMENTO";
                                else if (result.memo.Tipo == "C") memo.DescrizioneTipo = "COMUNICAZIONE";
                                else if (result.memo.Tipo == "E") memo.DescrizioneTipo = "EMAIL";

                                if (!FunzioniNumeriche.IsNullOrZero(result.memo.Ora)) memo.DescrizioneOra = result.memo.Ora.Value.ToString()[..5];
                                if (!FunzioniNumeriche.IsNullOrZero(result.memo.OraFine)) memo.DescrizioneOraFine = result.memo.OraFine.Value.ToString()[..5];
                                // For undated memos any read by the current technician counts,
                                // whatever its Data.
                                if (result.Letture.FirstOrDefault(x => x.IdTecnico == par.idTecnico) != null) memo.swLetto = true;

                                foreach (var dest in result.Destinatari)
                                {
                                    var elem = new Memorandumdestinatari();
                                    GestioneDB.CopiaProprieta(dest, elem);
                                    memo.ListaDestinatari.Add(elem);
                                }

                                foreach (var dest in result.Letture)
                                {
                                    var elem = new Memorandumletture();
                                    GestioneDB.CopiaProprieta(dest, elem);
                                    memo.ListaLetture.Add(elem);
                                }

                                listamemo.Add(memo);
                            }
                        }
                    }
                }
            }

            return listamemo;
        }

        // Anagrafica richiesta per i destinatari e mittenti non tecnici in configurazione cloud con altri gestionali
        private static string GetAnagrafica(int idanagrafica)
        {
            using (LibreriaDBContext db = new())
            {
                var r = db.anagrafica.FirstOrDefault(x => x.Id == idanagrafica);

                return r.RagionprineVane;
            }
        }

        /// <summary>
        /// Returns null when no memo is new since the last call, true when at least one new memo
        /// has no sender technician, and false otherwise.
        /// </summary>
        public static bool? GetNuoveComunicazioni()
        {
            var listamemo = MostraMemorandum();

            // The first call in a session has no timestamp yet, so every listed memo counts as
            // new.
            if (InfoGlobali.DataOraUltimoMemorandum != null)
                listamemo = new ObservableCollection<Memorandum>(listamemo.Where(x => x.DataOraRegistrazione > InfoGlobali.DataOraUltimoMemorandum));

            // The timestamp is updated on every call, even when nothing new is found, so two calls
            // in a row see only memos registered in between.
            InfoGlobali.DataOraUltimoMemorandum = DateTime.Now;

            if (listamemo.Count() == 0)
                return null;
            else
            {
                if (listamemo.Where(x => x.IdTecnico == null).Count() != 0)
                    return true;
                else
                    return false;
            }
        }

        /// <summary>
        /// Records that the current technician read a memo for its Data. The lookup first makes a
        /// second call for the same memo, technician and Data add nothing.
        /// </summary>
        public static void AggiornaLettura(Memorandum memorandum)
        {
            // Resolves the technician the same way MostraMemorandum does, so the read record
            // matches the filters that hide entries there.
            int idTecnico = InfoGlobali.TecnicoUtente ?? getIdTecnicoAutomatico();
            using (LibreriaDBContext db = new())
            {
                var record = db.memorandumletture.FirstOrDefault(x => x.IdMemorandum == memorandum.Id && x.IdTecnico == idTecnico && x.Data == memorandum.Data);
                if (record == null)
                {
                    record = new memorandumletture();
                    record.IdMemorandum = memorandum.Id;
                    record.IdTecnico = idTecnico;
                    record.Data = memorandum.Data;
                    // DataOraLettura is set only when the row is created. A repeated read keeps
                    // the first time.
                    record.DataOraLettura = DateTime.Now;
                    db.memorandumletture.Add(record);
                    db.SaveChanges();
                }
            }
        }
    }
}
