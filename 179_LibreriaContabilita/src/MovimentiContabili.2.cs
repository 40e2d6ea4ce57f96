/*
 * Reads journal entries (prima nota) from the database, mostly limited to the company in
 * InfoGlobali.IdAziendaCorrente. Every method opens its own LibreriaDBContext, runs one query and
 * disposes the context before returning, so calls share no state and need no order.
 * GetListaPNIncassiPagamenti returns full entries with their account and VAT lines copied into
 * model objects. The Leggi* lookups return the Id of one matching entry, or 0 when none is found.
 * GetPNIvaCassa reports whether a matching document is already registered, and
 * DescrizioneTipoConto turns a one-letter account type into a label.
 */
using LibreriaContabilita.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.Model;

using System.Data;
using Libreria.Model;
using GestioneAnagrafica;
using System.Windows;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Returns the entries of one exercise whose registration date lies in the range, with both
        /// ends included, and whose reason has register code I, P or D. An IdAttivita of 0 turns
        /// off the activity filter, so all activities are returned.
        /// </summary>
        public static ObservableCollection<Model.Primanota> GetListaPNIncassiPagamenti(int EsercizioFiltro, int IdAttivita,
       DateTime DallaDataFiltro, DateTime AllaDataFiltro)
        {
            ObservableCollection<Model.Primanota> pn = new();

            using (Libreria.DataContext.LibreriaDBContext dc = new())
            {
                // SetCommandTimeout takes seconds, so commands from this context may run for up to
                // four minutes. The query below loads every matching entry together with its
                // account and VAT lines.
                dc.Database.SetCommandTimeout(240);

                // The account and VAT lists are built inside the projection, so they come back
                // with each entry. ToList runs the query while the context is still open.
                var query = dc.primanota
                       .Join(dc.causalicontabili, Tpn => Tpn.IdCausaleContabile, causale => causale.Id, (Tpn, causale) => new { Tpn, causale })
                       .Where(h => h.Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente
                      && (IdAttivita == 0 || h.Tpn.IdAttivita == IdAttivita)
                      && h.Tpn.Esercizio == EsercizioFiltro && h.Tpn.DataRegistrazione >= DallaDataFiltro && h.Tpn.DataRegistrazione <= AllaDataFiltro
                      && (h.causale.RegistroIncassoPagamento == "I" || h.causale.RegistroIncassoPagamento == "P" || h.causale.RegistroIncassoPagamento == "D"))
                       .Select(Tpn => new
                       {
                           pn = Tpn.Tpn,
                           conti = dc.primanotaconti.Where(Tconti => Tconti.IdPrimaNota == Tpn.Tpn.Id).ToList(),
                           iva = dc.primanotaiva.Where(Tiva => Tiva.IdPrimaNota == Tpn.Tpn.Id).ToList()
                       })
                   .ToList();

                foreach (var pnpaga in query)
                {
                    Primanota pagamento = new();
                    // Each entry and bridator lines are copied into new model objects, so the returned
                    // collection is detached from the disposed context.
                    GestioneDB.CopiaProprieta(pnpaga.pn, pagamento);

                    pagamento.ListaConti = new ObservableCollection<Primanotaconti>();
                    foreach (var conto in pnpaga.conti)
                    {
                        Primanotaconti cc = new Primanotaconti();
                        GestioneDB.CopiaProprieta(conto, cc);
                        pagamento.ListaConti.Add(cc);
                    }

                    pagamento.ListaIva = new ObservableCollection<Primanotaiva>();
                    foreach (var i in pnpaga.iva)
                    {
                        Primanotaiva iva = new();
                        GestioneDB.CopiaProprieta(i, iva);
                        // VAT codes are stored in upper case, so "a22" becomes "A22". This step
                        // expects CodiceIva to be set on every VAT line.
                        iva.CodiceIva = iva.CodiceIva.ToUpper();
                        pagamento.ListaIva.Add(iva);
                    }

                    pn.Add(pagamento);
                }
            }

            // Sorting happens in memory after loading. Entries with the same registration date are
            // ordered by registration number.
            ObservableCollection<Model.Primanota> ordinamento = new ObservableCollection<Primanota>(pn.OrderBy(o => o.DataRegistrazione).ThenBy(o => o.NumeroRegistrazione));

            return ordinamento;
        }

        /// <summary>
        /// Returns true when at least one entry matches the activity, counterparty type and id,
        /// registration date, document date and document number. The exercise is taken from the
        /// year of the registration date, so a registration in year N is searched only in exercise
        /// N.
        /// </summary>
        public static bool GetPNIvaCassa(int idattivita, string tiposoggetto,
      int idclifor, DateTime dataregistrazione, DateTime datadocumento, string numerodocumento)
        {
            bool trovato = false;

            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var result = dc.primanota.Where(Tpn => Tpn.IdAttivita == idattivita
               && Tpn.Esercizio == dataregistrazione.Year
               && Tpn.TipoContropartita == tiposoggetto
               && Tpn.Contropartita == idclifor && Tpn.DataRegistrazione == dataregistrazione
               && Tpn.DataDocumento == datadocumento && Tpn.NumeroDocumento == numerodocumento)
                   .Select(Tpn => new { Tpn.Id, Tpn.DataRegistrazione, Tpn.NumeroRegistrazione }).ToList();

                // ToList returns a list even when nothing matches, so the count check is what
                // decides the result.
                if (result != null)
                    if (result.Count() != 0)
                    {
                        trovato = true;
                    }
            }

            return trovato;
        }

        /// <summary>
        /// Maps C, F and S to their labels. Any other value, including null or an empty string,
        /// falls to the default and gives "Sottoconto".
        /// </summary>
        public static string DescrizioneTipoConto(string TipoContoFiltro)
        {
            switch (TipoContoFiltro)
            {
                case "C":
                    return "Cliente";
                case "F":
                    return "Fornitore";
                case "S":
                    return "Socio";
                default:
                    return "Sottoconto";
            }
        }

        /// <summary>
        /// Finds an entry by activity, exercise, registration date and registration number within
        /// the current company. Returns its Id, or 0 when no entry matches.
        /// </summary>
        public static int LeggiPN(int attivita, int esercizio, DateTime dataregistrazione, int numeroregistrazione)
        {
            int ret = 0;

            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var result = dc.primanota.Where(Tpn => Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente
               && Tpn.IdAttivita == attivita
               && Tpn.Esercizio == esercizio
               && Tpn.DataRegistrazione == dataregistrazione
               && Tpn.NumeroRegistrazione == numeroregistrazione)
                    .Select(Tpn => new { Tpn.Id }).ToList();
                // The query has no ordering, so if several rows match, the Id returned is
                // whichever one the database lists first.
                if (result.Count() != 0) ret = result.First().Id;
            }

            return ret;
        }

        /// <summary>
        /// Looks up an entry by its VAT protocol: register (of the reason's model), section,
        /// protocol number and bis part (a null bis finds the entries without one). Returns 0 when
        /// no entry is found.
        /// </summary>
        public static int LeggiPNProtocollo(int attivita, int esercizio, string registro, int sezionale, int? protocollo, int? protocollobis)
        {
            int ret = 0;

            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                // The inner joins reach the register through the reason and its model. Entries
                // whose reason or model row does not exist never match.
                var result = dc.primanota
                    .Join(dc.causalicontabili, Tpn => Tpn.IdCausaleContabile, causale => causale.Id, (Tpn, causale) => new { Tpn, causale })
                    .Join(dc.modellicontabili, h => h.causale.IdModellicontabili, modello => modello.Id, (h, modello) => new { h.Tpn, h.causale, modello })
                    .Where(h => h.Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente
                        && h.Tpn.IdAttivita == attivita
                        && h.Tpn.Esercizio == esercizio
                        && h.modello.RegistroIVA == registro
                        && h.causale.SezionaleIVA == sezionale
                        && h.Tpn.ProtocolloIva == protocollo
                        && h.Tpn.ProtocolloIvaBis == protocollobis)
                    .Select(h => new { h.Tpn.Id }).ToList();
                if (result.Count() != 0) ret = result.First().Id;
            }

            return ret;
        }

        /// <summary>
        /// Finds a registered document by counterparty id, document date and document number within
        /// the activity. The search is not limited to one exercise, so it covers every year of that
        /// activity.
        /// </summary>
        public static int LeggiPNDocumento(int attivita, int idCliforDocumento, DateTime documentoData, string documentoNumero)
        {
            int ret = 0;

            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var result = dc.primanota.Where(Tpn => Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente
                    && Tpn.IdAttivita == attivita
                    && Tpn.Contropartita == idCliforDocumento
                    && Tpn.DataDocumento == documentoData
                    && Tpn.NumeroDocumento == documentoNumero)
                    .Select(Tpn => new { Tpn.Id }).ToList();

                // As in the other lookups, the first row returned decides the Id when several
                // entries match.
                if (result.Count() != 0) ret = result.First().Id;
            }

            return ret;
        }
    }
}
