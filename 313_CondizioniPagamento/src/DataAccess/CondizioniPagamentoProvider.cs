/*
 * Loads payment terms and VAT codes from the database into two observable lists for binding, and
 * writes single payment terms back or deletes them by Codice. GetCondizioniPagamento drives
 * loading: every call reloads both lists through CaricaDati, so GetCodiciiva returns an empty list
 * until that call has run at least once. VAT codes are copied before payment terms because each
 * term's CodiceIvaIncasso is resolved against the already filled VAT list. Aggiorna and Cancella
 * each use their own context, return the result of Libreria.GestioneDB.Salvadati and leave the
 * cached lists unchanged.
 */
using CondizioniPagamento.DataAccess;
using Libreria.DataContext;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace CondizioniPagamento.DataAccess
{
    /// <summary>
    /// Each operation opens bridator own short-lived LibreriaDBContext. The cached lists are not tracked
    /// entities, so edits made to them reach the database only through Aggiorna.
    /// </summary>
    public class CondizioniPagamentoProvider
    {
        /// <summary>
        /// Created once and never replaced, so a view bound to this instance keeps the same
        /// collection across reloads and sees the Clear and Add notifications.
        /// </summary>
        private ObservableCollection<CondizioniPagamento.Model.CondizioniPagamento> listaCondizioniPagamento = new ObservableCollection<Model.CondizioniPagamento>();
        /// <summary>
        /// Serves both as the list handed out by GetCodiciiva and as the lookup table CaricaDati
        /// uses to turn a stored VAT code string into a model object.
        /// </summary>
        private ObservableCollection<CondizioniPagamento.Model.Codiciiva> listaCodiciiva = new ObservableCollection<Model.Codiciiva>();

        /// <summary>
        /// Loads nothing; both lists stay empty until GetCondizioniPagamento is called.
        /// </summary>
        public CondizioniPagamentoProvider()
        {
        }

        /// <summary>
        /// Rebuilds both cached lists from a single context, copying each database row into a new
        /// model object field by field.
        /// </summary>
        private void CaricaDati()
        {
            // Both lists are cleared before reading, so a reload replaces every item with a new
            // object and any unsaved edits on the old items are dropped from the lists.
            listaCodiciiva.Clear();
            listaCondizioniPagamento.Clear();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // VAT codes must be loaded first: the payment term loop below looks up
                // CodiceIvaIncasso in this list, and an empty list would leave every term without
                // its VAT code.
                foreach (Libreria.Model.codiciiva item in ctx.codiciiva)
                {
                    CondizioniPagamento.Model.Codiciiva rigarec = new Model.Codiciiva();
                    rigarec.Codice = item.Codice;
                    rigarec.Descrizione = item.Descrizione;
                    listaCodiciiva.Add(rigarec);
                }
                // Every scalar column is copied one to one; a column added to tipipagamenti needs
                // a matching line here and in Aggiorna, or it is lost on a load and save round
                // trip.
                foreach (Libreria.Model.tipipagamenti item in ctx.tipipagamenti)
                {
                    CondizioniPagamento.Model.CondizioniPagamento rigarec = new Model.CondizioniPagamento();
                    rigarec.Codice = item.Codice;
                    rigarec.Descrizione = item.Descrizione;
                    rigarec.IdTabTipoPagamento = item.IdTabTipoPagamento;
                    rigarec.InizioScadenza = item.InizioScadenza;
                    rigarec.GiorniScadenza01 = item.GiorniScadenza01;
                    rigarec.GiorniScadenza02 = item.GiorniScadenza02;
                    rigarec.GiorniScadenza03 = item.GiorniScadenza03;
                    rigarec.GiorniScadenza04 = item.GiorniScadenza04;
                    rigarec.GiorniScadenza05 = item.GiorniScadenza05;
                    rigarec.GiorniScadenza06 = item.GiorniScadenza06;
                    rigarec.GiorniScadenza07 = item.GiorniScadenza07;
                    rigarec.GiorniScadenza08 = item.GiorniScadenza08;
                    rigarec.GiorniScadenza09 = item.GiorniScadenza09;
                    rigarec.GiorniScadenza10 = item.GiorniScadenza10;
                    rigarec.GiorniScadenza11 = item.GiorniScadenza11;
                    rigarec.GiorniScadenza12 = item.GiorniScadenza12;
                    rigarec.PercentualeScadenza01 = item.PercentualeScadenza01;
                    rigarec.PercentualeScadenza02 = item.PercentualeScadenza02;
                    rigarec.PercentualeScadenza03 = item.PercentualeScadenza03;
                    rigarec.PercentualeScadenza04 = item.PercentualeScadenza04;
                    rigarec.PercentualeScadenza05 = item.PercentualeScadenza05;
                    rigarec.PercentualeScadenza06 = item.PercentualeScadenza06;
                    rigarec.PercentualeScadenza07 = item.PercentualeScadenza07;
                    rigarec.PercentualeScadenza08 = item.PercentualeScadenza08;
                    rigarec.PercentualeScadenza09 = item.PercentualeScadenza09;
                    rigarec.PercentualeScadenza10 = item.PercentualeScadenza10;
                    rigarec.PercentualeScadenza11 = item.PercentualeScadenza11;
                    rigarec.PercentualeScadenza12 = item.PercentualeScadenza12;
                    rigarec.GiornoFisso = item.GiornoFisso;
                    rigarec.IvaPrimaRata = item.IvaPrimaRata;
                    rigarec.InizioScadenzaIva = item.InizioScadenzaIva;
                    rigarec.GiornoScadenzaIva = item.GiornoScadenzaIva;
                    rigarec.RateFisse = item.RateFisse;
                    rigarec.PrimaRataFissa = item.PrimaRataFissa;
                    rigarec.RataFissaOgni = item.RataFissaOgni;
                    rigarec.GiornoSostituitoDal01 = item.GiornoSostituitoDal01;
                    rigarec.MeseSostituitoDal01 = item.MeseSostituitoDal01;
                    rigarec.GiornoSostituitoAl01 = item.GiornoSostituitoAl01;
                    rigarec.MeseSostituitoAl01 = item.MeseSostituitoAl01;
                    rigarec.GiornoSostitutivo01 = item.GiornoSostitutivo01;
                    rigarec.MeseSostitutivo01 = item.MeseSostitutivo01;
                    rigarec.GiornoSostituitoDal02 = item.GiornoSostituitoDal02;
                    rigarec.MeseSostituitoDal02 = item.MeseSostituitoDal02;
                    rigarec.GiornoSostituitoAl02 = item.GiornoSostituitoAl02;
                    rigarec.MeseSostituitoAl02 = item.MeseSostituitoAl02;
                    rigarec.GiornoSostitutivo02 = item.GiornoSostitutivo02;
                    rigarec.MeseSostitutivo02 = item.MeseSostitutivo02;
                    rigarec.SpeseFisse = item.SpeseFisse;
                    rigarec.SpeseIncasso = item.SpeseIncasso;
                    rigarec.FETipoPagamento = item.FETipoPagamento;
                    // A null or empty code skips the lookup, so CodiceIvaIncasso stays unassigned.
                    // A code with no matching entry in listaCodiciiva yields null from
                    // GetCodiceiva.
                    if (!String.IsNullOrEmpty(item.CodiceIvaIncasso))
                        rigarec.CodiceIvaIncasso = GetCodiceiva(item.CodiceIvaIncasso);
                    listaCondizioniPagamento.Add(rigarec);
                }
            }
        }

        /// <summary>
        /// Returns the cached instance without loading it, so its content depends on whether
        /// GetCondizioniPagamento has already run.
        /// </summary>
        public ObservableCollection<CondizioniPagamento.Model.Codiciiva> GetCodiciiva()
        {
            return listaCodiciiva;
        }

        /// <summary>
        /// Matches Codice with an ordinal string ==, so case or trailing spaces must agree exactly;
        /// if two entries share a code, the first one in list order wins.
        /// </summary>
        private CondizioniPagamento.Model.Codiciiva GetCodiceiva(string codiva)
        {
            if (String.IsNullOrEmpty(codiva))
                return null;
            return listaCodiciiva.FirstOrDefault(x => x.Codice == codiva);
        }


        /// <summary>
        /// Hits the database on every call and hands back the same collection instance each time,
        /// now holding fresh objects.
        /// </summary>
        public ObservableCollection<CondizioniPagamento.Model.CondizioniPagamento> GetCondizioniPagamento()
        {
            this.CaricaDati();
            return listaCondizioniPagamento;
        }

        /// <summary>
        /// Copies one model item onto a tipipagamenti row and saves it. When nuovo is true a new
        /// row is built and added; otherwise the row with the same Codice is loaded from this
        /// context and changed in place.
        /// </summary>
        public bool Aggiorna(CondizioniPagamento.Model.CondizioniPagamento itemdarec, bool nuovo)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.tipipagamenti rigadbrec = null;
                if (nuovo)
                {
                    // Codice is set only on a new row; for an existing row it is the lookup key
                    // and is never rewritten, so a changed Codice in the model selects a different
                    // row instead of renaming one.
                    rigadbrec = new Libreria.Model.tipipagamenti();
                    rigadbrec.Codice = itemdarec.Codice;
                }
                else
                    rigadbrec = ctx.tipipagamenti.FirstOrDefault(z => z.Codice == itemdarec.Codice);
                rigadbrec.Descrizione = itemdarec.Descrizione;
                rigadbrec.IdTabTipoPagamento = itemdarec.IdTabTipoPagamento;
                rigadbrec.InizioScadenza = itemdarec.InizioScadenza;
                rigadbrec.GiorniScadenza01 = itemdarec.GiorniScadenza01;
                rigadbrec.GiorniScadenza02 = itemdarec.GiorniScadenza02;
                rigadbrec.GiorniScadenza03 = itemdarec.GiorniScadenza03;
                rigadbrec.GiorniScadenza04 = itemdarec.GiorniScadenza04;
                rigadbrec.GiorniScadenza05 = itemdarec.GiorniScadenza05;
                rigadbrec.GiorniScadenza06 = itemdarec.GiorniScadenza06;
                rigadbrec.GiorniScadenza07 = itemdarec.GiorniScadenza07;
                rigadbrec.GiorniScadenza08 = itemdarec.GiorniScadenza08;
                rigadbrec.GiorniScadenza09 = itemdarec.GiorniScadenza09;
                rigadbrec.GiorniScadenza10 = itemdarec.GiorniScadenza10;
                rigadbrec.GiorniScadenza11 = itemdarec.GiorniScadenza11;
                rigadbrec.GiorniScadenza12 = itemdarec.GiorniScadenza12;
                rigadbrec.PercentualeScadenza01 = itemdarec.PercentualeScadenza01;
                rigadbrec.PercentualeScadenza02 = itemdarec.PercentualeScadenza02;
                rigadbrec.PercentualeScadenza03 = itemdarec.PercentualeScadenza03;
                rigadbrec.PercentualeScadenza04 = itemdarec.PercentualeScadenza04;
                rigadbrec.PercentualeScadenza05 = itemdarec.PercentualeScadenza05;
                rigadbrec.PercentualeScadenza06 = itemdarec.PercentualeScadenza06;
                rigadbrec.PercentualeScadenza07 = itemdarec.PercentualeScadenza07;
                rigadbrec.PercentualeScadenza08 = itemdarec.PercentualeScadenza08;
                rigadbrec.PercentualeScadenza09 = itemdarec.PercentualeScadenza09;
                rigadbrec.PercentualeScadenza10 = itemdarec.PercentualeScadenza10;
                rigadbrec.PercentualeScadenza11 = itemdarec.PercentualeScadenza11;
                rigadbrec.PercentualeScadenza12 = itemdarec.PercentualeScadenza12;
                rigadbrec.GiornoFisso = itemdarec.GiornoFisso;
                rigadbrec.IvaPrimaRata = itemdarec.IvaPrimaRata;
                rigadbrec.InizioScadenzaIva = itemdarec.InizioScadenzaIva;
                rigadbrec.GiornoScadenzaIva = itemdarec.GiornoScadenzaIva;
                rigadbrec.RateFisse = itemdarec.RateFisse;
                rigadbrec.PrimaRataFissa = itemdarec.PrimaRataFissa;
                rigadbrec.RataFissaOgni = itemdarec.RataFissaOgni;
                rigadbrec.GiornoSostituitoDal01 = itemdarec.GiornoSostituitoDal01;
                rigadbrec.MeseSostituitoDal01 = itemdarec.MeseSostituitoDal01;
                rigadbrec.GiornoSostituitoAl01 = itemdarec.GiornoSostituitoAl01;
                rigadbrec.MeseSostituitoAl01 = itemdarec.MeseSostituitoAl01;
                rigadbrec.GiornoSostitutivo01 = itemdarec.GiornoSostitutivo01;
                rigadbrec.MeseSostitutivo01 = itemdarec.MeseSostitutivo01;
                rigadbrec.GiornoSostituitoDal02 = itemdarec.GiornoSostituitoDal02;
                rigadbrec.MeseSostituitoDal02 = itemdarec.MeseSostituitoDal02;
                rigadbrec.GiornoSostituitoAl02 = itemdarec.GiornoSostituitoAl02;
                rigadbrec.MeseSostituitoAl02 = itemdarec.MeseSostituitoAl02;
                rigadbrec.GiornoSostitutivo02 = itemdarec.GiornoSostitutivo02;
                rigadbrec.MeseSostitutivo02 = itemdarec.MeseSostitutivo02;
                rigadbrec.SpeseFisse = itemdarec.SpeseFisse;
                rigadbrec.SpeseIncasso = itemdarec.SpeseIncasso;
                rigadbrec.FETipoPagamento = itemdarec.FETipoPagamento;
                // A missing VAT object or one without a Codice clears the stored code, so passing
                // a Codiciiva with a null Codice removes the VAT code rather than failing.
                if (itemdarec.CodiceIvaIncasso == null || itemdarec.CodiceIvaIncasso.Codice == null)
                    rigadbrec.CodiceIvaIncasso = null;
                else
                    rigadbrec.codiciiva = ctx.codiciiva.First(x => x.Codice == itemdarec.CodiceIvaIncasso.Codice);
                // Only a new row is added explicitly. An existing row was loaded by this context,
                // so bridator changes are already tracked and Salvadati persists them.
                if (nuovo)
                    ctx.tipipagamenti.Add(rigadbrec);
                // The outcome of the write is whatever Salvadati returns; the cached lists are not
                // updated, so callers must call GetCondizioniPagamento again to see stored values.
                return Libreria.GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Deletes the payment term with the same Codice. If no such row exists, nothing is
        /// removed, but Salvadati is still called and bridator result is returned.
        /// </summary>
        public bool Cancella(CondizioniPagamento.Model.CondizioniPagamento itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only Codice identifies the row; every other field of itemdacanc is ignored, so a
                // stale copy of the item still deletes the current row.
                var rigadbrec = ctx.tipipagamenti.FirstOrDefault(z => z.Codice == itemdacanc.Codice);
                if (rigadbrec != null)
                {
                    ctx.tipipagamenti.Remove(rigadbrec);
                }
                return Libreria.GestioneDB.Salvadati(ctx);
            }
        }
    
}

}
