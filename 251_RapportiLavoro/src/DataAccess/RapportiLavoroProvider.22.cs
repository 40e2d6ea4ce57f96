/*
 * Data-access helpers for employment relationships. Each method opens its own short-lived
 * LibreriaDBContext, or LibreriaFilesContext for the code mapping, and disposes it before
 * returning, so no context or tracked entity is shared between calls. They cover several tasks:
 * inserting, updating and deleting relationship notes; replacing the stored SUD decontribution
 * refunds; keeping one base64 employee photo per registry record as an attachment with Provenienza
 * "FD"; and finding the pay item with CodiceDm "L033". They also total fixed-term days and
 * extensions across an employee's relationships with one company, check for ordinary payslips in a
 * month, and map a 2011 code to its 2021 codes with descriptions.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.Model;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// Insert-or-update keyed by item.Id: the row with that Id is updated, and if none exists a
        /// new entity is created and copied into instead.
        /// </summary>
        public void AggiornaRapportolavoronota(Rapportilavoronote item)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.rapportilavoronote ocheck = db.rapportilavoronote.FirstOrDefault(x => x.Id == item.Id);
                if (ocheck == null)
                {
                    ocheck = new Libreria.Model.rapportilavoronote();
                    // The new entity is added to the context before the copy, so CopiaProprieta
                    // fills a tracked entity in both branches and the single Salvadati call
                    // persists either the insert or the update.
                    db.Add(ocheck);
                }
                Libreria.GestioneDB.CopiaProprieta(item, ocheck);
                Libreria.GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Deletes the note with the given id; an unknown id changes nothing and no save is issued.
        /// </summary>
        public void CancellaRapportolavoronota(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.rapportilavoronote ocheck = db.rapportilavoronote.FirstOrDefault(x => x.Id == id);
                if (ocheck != null)
                {
                    db.Remove(ocheck);
                    Libreria.GestioneDB.Salvadati(db);
                }
            }
        }
        internal void ArchiviaRestituzioneDecontribuzioneSUD(ObservableCollection<DatiRestituzioneSUD> lista)
        {
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                // Every stored refund is cleared and saved in bridator own context before the new
                // values are written, so the list replaces the previous set completely rather than
                // merging with it.
                var res = db.rapportilavoro.Where(rapportilavoro => rapportilavoro.RestituzioneDecontribuzioneSUD != null);
                foreach (Libreria.Model.rapportilavoro ogg in res)
                    ogg.RestituzioneDecontribuzioneSUD = null;
                db.SaveChanges();
            }
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach(var item in lista)
                {
                    // Entries whose Valore is 0 are skipped, so their relationships keep the null
                    // set by the clearing pass rather than storing a zero.
                    if (item.Valore != 0)
                    {
                        // First throws if no relationship has this Id. Each entry is saved on bridator
                        // own, so entries written before a failure stay stored.
                        Libreria.Model.rapportilavoro ogg = db.rapportilavoro.First(x => x.Id == item.IdRapporto);
                        ogg.RestituzioneDecontribuzioneSUD = item.Valore;
                        db.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Returns true if a photo attachment exists for any employee at all, not for a particular
        /// one.
        /// </summary>
        internal bool CheckFotoDipendenti()
        {
            bool _ret=false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                _ret = db.documentiallegati.FirstOrDefault(x => x.Provenienza=="FD") != null;
            }
            return _ret;
        }

        /// <summary>
        /// Photos are kept one per employee, matched on Provenienza "FD" and IdProvenienza, so
        /// registering again overwrites FileAllegato on the existing row instead of adding a second
        /// attachment.
        /// </summary>
        internal void RegistraFotoDipendente(int idanagrafica, string base64ImageRepresentation)
        {
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza =="FD" && x.IdProvenienza == idanagrafica);
                if(allegato==null)
                {
                    allegato = new documentiallegati() { Provenienza = "FD", IdProvenienza = idanagrafica };
                    db.documentiallegati.Add(allegato);
                }
                allegato.FileAllegato = base64ImageRepresentation;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Returns string.Empty when no photo row exists; otherwise returns FileAllegato as stored.
        /// </summary>
        internal string LeggiFotoDipendente(int idanagrafica)
        {
            string _ret = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FD" && x.IdProvenienza == idanagrafica);
                if (allegato !=null)
                    _ret = allegato.FileAllegato;
            }
            return _ret;
        }

        /// <summary>
        /// The returned string is always string.Empty; a missing photo is a no-op with no save.
        /// </summary>
        internal string CancellaFotoDipendente(int idanagrafica)
        {
            string _ret = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                documentiallegati allegato = db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FD" && x.IdProvenienza == idanagrafica);
                if (allegato != null)
                { 
                    db.documentiallegati.Remove(allegato);
                    db.SaveChanges();
                }
            }
            return _ret;
        }

        /// <summary>
        /// Returns the Id of a pay item whose CodiceDm is "L033", or null when none exists; with
        /// several matches, which one FirstOrDefault picks depends on the database order.
        /// </summary>
        internal int? CercaVoceBonus()
        {
            int? ret = null;
            using(LibreriaDBContext db=new LibreriaDBContext())
            {
                var obj = db.vocipaga.FirstOrDefault(x => x.CodiceDm == "L033");
                if (obj != null)
                    ret = obj.Id;
            }
            return ret;
        }

        /// <summary>
        /// Fills TotaleGiorniTempoDeterminato, NumeroProroghe and ResiduoGiorniTempoDeterminato on
        /// the passed object. The totals are reset to zero first, then summed over the employee's
        /// other qualifying relationships with the same company and finally over the current one.
        /// </summary>
        internal void CalcoloGiorniTD(int idanagrafica, Rapportilavoro rapportoCorrente)
        {
            rapportoCorrente.TotaleGiorniTempoDeterminato = 0;
            rapportoCorrente.ResiduoGiorniTempoDeterminato = 0;
            rapportoCorrente.NumeroProroghe = 0;
            int giorni;
            int nprogr;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The two Include calls load the variants and their activities together with each
                // relationship, so the TipoPaghe test below can read First().aziendeattivita; the
                // current relationship is excluded by Id so it is not counted twice.
                foreach (var altro in db.rapportilavoro.Include("rapportilavorovarianti").Include("rapportilavorovarianti.aziendeattivita").Where(x => x.Id != rapportoCorrente.Id &&
                         x.IdAzienda == rapportoCorrente.IdAzienda && x.IdAnagrafica == idanagrafica))
                {
                    // Another relationship counts only if it is not seasonal, has a planned end
                    // date, and bridator first variant's activity does not have TipoPaghe "T".
                    if (String.IsNullOrEmpty(altro.TipoStagionali) &&
                        (altro.DataTerminePrevista != null 
                        && altro.rapportilavorovarianti != null 
                        && altro.rapportilavorovarianti.Count() != 0 
                        && altro.rapportilavorovarianti.First().aziendeattivita.TipoPaghe != "T"))
                    {
                        // The day span is inclusive of both ends: a hiring on day 1 and a planned
                        // end on day 30 of the same month gives 29 + 1 = 30 days.
                        giorni = ((DateTime)altro.DataTerminePrevista).Subtract(altro.DataAssunzione).Days + 1;
                        rapportoCorrente.TotaleGiorniTempoDeterminato += giorni;
                        // Each of the five extension dates that is neither null nor zero adds one,
                        // so a relationship contributes between 0 and 5 extensions.
                        nprogr = 0;
                        if (!altro.DataProroga.IsNullOrZero())
                            nprogr++;
                        if (!altro.DataProroga2.IsNullOrZero())
                            nprogr++;
                        if (!altro.DataProroga3.IsNullOrZero())
                            nprogr++;
                        if (!altro.DataProroga4.IsNullOrZero())
                            nprogr++;
                        if (!altro.DataProroga5.IsNullOrZero())
                            nprogr++;
                        rapportoCorrente.NumeroProroghe += nprogr;

                    }
                }
                // The current relationship is added only when it is not seasonal; unlike the
                // others, the variant and TipoPaghe tests are not applied to it.
                if (String.IsNullOrEmpty(rapportoCorrente.TipoStagionali))
                {
                    // The cast requires DataTerminePrevista to be set whenever the current
                    // relationship is not seasonal.
                    giorni = ((DateTime)rapportoCorrente.DataTerminePrevista).Subtract(rapportoCorrente.DataAssunzione).Days + 1;
                    rapportoCorrente.TotaleGiorniTempoDeterminato += giorni;
                    nprogr = 0;
                    if (!rapportoCorrente.DataProroga.IsNullOrZero())
                        nprogr++;
                    if (!rapportoCorrente.DataProroga2.IsNullOrZero())
                        nprogr++;
                    if (!rapportoCorrente.DataProroga3.IsNullOrZero())
                        nprogr++;
                    if (!rapportoCorrente.DataProroga4.IsNullOrZero())
                        nprogr++;
                    if (!rapportoCorrente.DataProroga5.IsNullOrZero())
                        nprogr++;
                    rapportoCorrente.NumeroProroghe += nprogr;

                }
            }
            // The residual is measured against 365 days and is not clamped: a total of 400 days
            // yields -35.
            rapportoCorrente.ResiduoGiorniTempoDeterminato = 365 - rapportoCorrente.TotaleGiorniTempoDeterminato;
        }

        internal bool CheckCedoliniMese(int idrapporto, int anno, int mese)
        {
            // Year and month are packed as year times 100 plus month, so year 2000 month 7 becomes
            // 200007, matching the MeseCompetenza format of cedolinitipi.
            int mesecompetenza = anno * 100 + mese;
            bool _ret = false;
            using(LibreriaDBContext db = new LibreriaDBContext())
            {
                // Payslips are joined to their type and filtered to the relationship through the
                // payslip's variant, keeping only ordinary types (Tipo "O") of that competence
                // month.
                var res = from Tced in db.cedolini
                          join Ttip in db.cedolinitipi on Tced.IdCedoliniTipi equals Ttip.Id
                          where Tced.rapportilavorovarianti.IdRapportoLavoro == idrapporto 
                            && Ttip.MeseCompetenza == mesecompetenza && Ttip.Tipo == "O"
                          select Tced;
                // Count runs the query on the database, so the result is true when at least one
                // matching payslip exists.
                if (res != null && res.Count() != 0)
                    _ret = true;
            }
            return _ret;
        }

        /// <summary>
        /// Returns a new list with one Tabelle entry per matching 2021 code; when the 2011 key has
        /// no mapping, the list is empty.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaSelezioneCP2021(string cP2011)
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
            using (LibreriaFilesContext db = new LibreriaFilesContext())
            {
                // The 2011 code is cut to bridator first six characters and "0.0" is appended to form
                // the lookup key, so codes that differ only after the sixth character map to the
                // same 2021 list. A code shorter than six characters makes Substring throw.
                var elenco = db.raccordocp.Where(raccordocp => raccordocp.cod2011 == (cP2011.Substring(0, 6) + "0.0")).Select(raccordocp => raccordocp.cod2021);
                // ToList materialises the codes before the loop, so the table lookups below run on
                // an in-memory list rather than while the query is still open.
                foreach (string item in elenco.ToList())
                {
                    Tabelle ogg = new Tabelle();
                    ogg.Codice = item;
                    // Each 2021 code takes bridator description from table 168. The code is expected to
                    // be present there.
                    ogg.Descrizione = GestoreTabelle.GetTabelle(168).FirstOrDefault(x => x.Codice == item).Descrizione;
                    lista.Add(ogg);
                }
                // The list is returned from inside the using block; the context is disposed on
                // exit, and the entries no longer depend on it.
                return lista;
            }
        }
    }
}
