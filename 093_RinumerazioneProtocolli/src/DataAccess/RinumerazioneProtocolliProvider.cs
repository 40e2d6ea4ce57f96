using Libreria;
using Libreria.DataContext;
using RinumerazioneProtocolli.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace RinumerazioneProtocolli.DataAccess
{
    public class RinumerazioneProtocolliProvider
    {
        /// <summary>
        /// The accounting activities of the current company (a null flag counts as accounting),
        /// each with its fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> listaentity = new ObservableCollection<Aziendeattivita>();
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeattivita.Where(t => t.IdAziende == InfoGlobali.IdAziendaCorrente && t.swAttivitaNoContabile != true).ToList())
            {
                Aziendeattivita nuovaentity = GestioneDB.CopiaProprieta(x, new Aziendeattivita { ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>() });
                foreach (var y in DNROCc.aziendeattivitadatiannuali.Where(t => t.IdAttivita == x.Id).ToList())
                    nuovaentity.ListaEsercizi.Add(new Aziendeattivitadatiannuali { Id = y.Id, IdAttivita = y.IdAttivita, Anno = y.Anno });
                listaentity.Add(nuovaentity);
            }
            return listaentity;
        }

        /// <summary>
        /// The entries of the activity and year registered from the date on, in date and number
        /// order: those whose causal has the register and section; with the CEE flag, those whose
        /// causal has the section as CEE section; in single-section mode both the register's
        /// entries of the section and the purchases with that CEE section.
        /// </summary>
        public ObservableCollection<Primanota> LetturaPrimaNota(int idattivita, int esercizio, string registroiva, int sezionale, bool swsezionalecee, bool swunicosezionale, DateTime dalladata)
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            var query = DNROCc.primanota.Where(p => p.IdAzienda == InfoGlobali.IdAziendaCorrente && p.IdAttivita == idattivita
                && p.Esercizio == esercizio && p.DataRegistrazione >= dalladata);
            if (swunicosezionale)
                query = query.Where(p => (p.causalicontabili.modellicontabili.RegistroIVA == registroiva && p.causalicontabili.SezionaleIVA == sezionale)
                    || (p.causalicontabili.modellicontabili.RegistroIVA == "A" && p.causalicontabili.SezionaleIVACEE == sezionale));
            else if (swsezionalecee)
                query = query.Where(p => p.causalicontabili.SezionaleIVACEE == sezionale);
            else
                query = query.Where(p => p.causalicontabili.modellicontabili.RegistroIVA == registroiva && p.causalicontabili.SezionaleIVA == sezionale);
            return new ObservableCollection<Primanota>(query.OrderBy(p => p.DataRegistrazione).ThenBy(p => p.NumeroRegistrazione)
                .Select(p => new Primanota
                {
                    Id = p.Id,
                    DataRegistrazione = p.DataRegistrazione,
                    NumeroRegistrazione = p.NumeroRegistrazione,
                    CodiceCausale = p.causalicontabili.Codice,
                    DataDocumento = p.DataDocumento,
                    NumeroDocumento = p.NumeroDocumento,
                    RegistroIVA = p.causalicontabili.modellicontabili.RegistroIVA,
                    sezionaleCee = p.causalicontabili.SezionaleIVACEE,
                    swProtocolloBloccato = p.swProtocolloBloccato,
                    ProtocolloIva = p.ProtocolloIva,
                    ProtocolloIvaBis = p.ProtocolloIvaBis,
                    ProtocolloCEEIva = p.ProtocolloCEEIva,
                    ProtocolloCEEIvaBis = p.ProtocolloCEEIvaBis
                }).ToList());
        }

        /// <summary>
        /// Writes the entries' protocols back to their rows, in one save.
        /// </summary>
        public void AggiornaProtocolli(ObservableCollection<Primanota> lista)
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            var protocolli = lista.ToDictionary(x => x.Id);
            var ids = protocolli.Keys.ToList();
            foreach (var riga in DNROCc.primanota.Where(p => ids.Contains(p.Id)).ToList())
            {
                Primanota item = protocolli[riga.Id];
                riga.ProtocolloIva = item.ProtocolloIva;
                riga.ProtocolloIvaBis = item.ProtocolloIvaBis;
                riga.ProtocolloCEEIva = item.ProtocolloCEEIva;
                riga.ProtocolloCEEIvaBis = item.ProtocolloCEEIvaBis;
            }
            GestioneDB.Salvadati(DNROCc);
        }
    }
}
