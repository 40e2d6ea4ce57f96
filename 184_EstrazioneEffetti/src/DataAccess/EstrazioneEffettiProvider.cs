using System.Collections.ObjectModel;
using EstrazioneEffetti.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;
using ClientiFornitori = EstrazioneEffetti.Model.ClientiFornitori;

namespace EstrazioneEffetti.DataAccess
{
    /// <summary>
    /// Reads and writes what the bill extraction works on: the company's activities and bank
    /// accounts, the customers, the slips with their bills, and the credit line of a bank.
    /// </summary>
    public class EstrazioneEffettiProvider
    {
        /// <summary>
        /// The current company's accounting activities (a null non-accounting flag counts as
        /// accounting).
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                return new ObservableCollection<Aziendeattivita>(db.aziendeattivita
                    .Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false))
                    .Select(x => new Aziendeattivita { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione }).ToList());
            }
        }

        /// <summary>
        /// The bank accounts of a registry entry, each named by the bank of its IBAN.
        /// </summary>
        public ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
        {
            ObservableCollection<Conticorrenti> lista = new ObservableCollection<Conticorrenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var itemdb in db.conticorrenti.Where(x => x.IdAnagrafica == idanagrafica).ToList())
                {
                    Conticorrenti conto = itemdb.CopiaProprieta(new Conticorrenti());
                    Filiali filiale = RicercaBancheProvider.GetFiliale(conto.Iban);
                    conto.Banca = filiale != null && filiale.Banca != null ? filiale.Banca.Descrizione.Trim() + " " + filiale.Filiale.Trim() : conto.Iban;
                    lista.Add(conto);
                }
            }
            return lista;
        }

        /// <summary>
        /// Customers and suppliers with their registry data. The town is the one of the domicile
        /// where the customer wants its bills there (swIndirizzoRibaResidenza), else the legal one;
        /// a foreign town (code Z...) gives its country code, an Italian one IT.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<ClientiFornitori> lista = new ObservableCollection<ClientiFornitori>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var elenco = from c in db.clifor
                             join a in db.anagrafica on c.IdAnagrafica equals a.Id
                             select new { c.Id, c.Codice, c.swIndirizzoRibaResidenza, c.TipologiaRid, c.MandatoRid, c.SottoscrizioneMandatoRid, c.Bic, a.RagionprineVane, a.CodiceFiscale, a.PartitaIva, a.IndirizzoLegale, a.IndirizzoDomicilio, a.ComuneLegale, a.LocalitaLegale, a.ComuneDomicilio };
                foreach (var item in elenco.ToList())
                {
                    ClientiFornitori clifor = item.CopiaProprieta(new ClientiFornitori());
                    string codicecomune = item.swIndirizzoRibaResidenza == true && !string.IsNullOrEmpty(item.ComuneDomicilio) ? item.ComuneDomicilio : item.ComuneLegale;
                    Comuni comune = codicecomune == null ? null : RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                    clifor.Localita = item.LocalitaLegale;
                    if (comune != null)
                    {
                        clifor.Cap = comune.Cap;
                        clifor.Citta = comune.Descrizione;
                        clifor.Provincia = comune.CodiceAuto;
                        clifor.CodiceISO2 = codicecomune.StartsWith("Z") ? comune.CodiceIso2 : "IT";
                        clifor.Localita = (comune.Cap != 0 ? comune.Cap.ToString("00000") + " " : string.Empty) + comune.Descrizione
                            + (string.IsNullOrEmpty(comune.CodiceAuto) ? string.Empty : " (" + comune.CodiceAuto + ")");
                    }
                    lista.Add(clifor);
                }
            }
            return lista;
        }

        /// <summary>
        /// The slips of an activity presented to a bank, with their bills; the dates, where given,
        /// bound the print date, both inclusive. The slips set aside (swDistinteVecchie) are listed
        /// only when asked for, and then alone.
        /// </summary>
        public ObservableCollection<Distintaeffetti> LeggiDistinte(int idattivita, int bancapresentazione, DateTime? dalladata, DateTime? alladata, bool swdistintevecchie)
        {
            ObservableCollection<Distintaeffetti> lista = new ObservableCollection<Distintaeffetti>();
            var effetti = LibreriaMagazzino.Effetti.LeggiEffetti(idattivita, 0, null, null, null, null, true);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var elenco = db.distintaeffetti.Where(x => x.IdAziendeAttivita == idattivita && x.BancaPresentazione == bancapresentazione
                                                         && (swdistintevecchie ? x.swDistinteVecchie == true : x.swDistinteVecchie != true)
                                                         && (dalladata == null || x.DataStampa >= dalladata) && (alladata == null || x.DataStampa <= alladata))
                                               .Select(x => new { distinta = x, x.conticorrenti.Iban }).ToList();
                foreach (var item in elenco.OrderBy(x => x.distinta.DataStampa).ThenBy(x => x.distinta.NumeroDistinta))
                {
                    Distintaeffetti distinta = item.distinta.CopiaProprieta(new Distintaeffetti());
                    distinta.Iban = item.Iban;
                    distinta.ListaEffetti = new ObservableCollection<LibreriaMagazzino.Model.Effetti>(effetti.Where(x => x.IdDistinta == distinta.Id).OrderBy(x => x.DataScadenza).ThenBy(x => x.NumeroEffetto));
                    distinta.ImportoDistinta = distinta.ListaEffetti.Sum(x => x.ImportoEffetto);
                    distinta.TipoEffetto = distinta.ListaEffetti.Select(x => x.TipoEffetto).FirstOrDefault();
                    lista.Add(distinta);
                }
            }
            return lista;
        }

        /// <summary>
        /// The part of a bank's credit line in use: the bills of the activity's slips presented
        /// to it that the bank has not credited yet. Without the presentation and credit causals
        /// no slip is posted, and nothing counts.
        /// </summary>
        public decimal? UtilizzoCastelletto(int idattivita, int bancapresentazione, Dgmagazzino dgmagazzino)
        {
            if (FunzioniNumeriche.IsNullOrZero(dgmagazzino.IdCausalePresentazioneDistinta) || FunzioniNumeriche.IsNullOrZero(dgmagazzino.IdCausaleAccreditoDistinta))
                return 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                return db.partitescadenze.Where(x => x.effetti.distintaeffetti.IdAziendeAttivita == idattivita
                                                  && x.effetti.distintaeffetti.BancaPresentazione == bancapresentazione
                                                  && x.effetti.distintaeffetti.IdPrimaNotaAccredito == null)
                                         .Sum(x => (decimal?)x.Importo) ?? 0;
            }
        }

        /// <summary>
        /// Saves the credit line of a bank account.
        /// </summary>
        public void AggiornaCastelletto(Conticorrenti contocorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                db.conticorrenti.First(x => x.Id == contocorrente.Id).ImportoCastelletto = contocorrente.ImportoCastelletto;
                GestioneDB.Salvadati(db);
            }
        }
    }
}
