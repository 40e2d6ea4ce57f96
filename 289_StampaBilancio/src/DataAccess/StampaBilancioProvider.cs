using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using StampaBilancio.Model;
using System.Collections.ObjectModel;
using System.Linq;
using Settoriattivita = LibreriaContabilita.Model.Settoriattivita;

namespace StampaBilancio.DataAccess
{
    public class StampaBilancioProvider
    {
        /// <summary>
        /// An empty activity at index 0 (all activities), then the company's accounting activities
        /// (a null flag counts as accounting), each with its fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> listaentity = new ObservableCollection<Aziendeattivita> { new Aziendeattivita() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeattivita.Include(t => t.aziendeattivitadatiannuali).Where(t => t.IdAziende == idazienda && t.swAttivitaNoContabile != true).ToList())
            {
                Aziendeattivita nuovaentity = new Aziendeattivita { Id = x.Id, Descrizione = x.Descrizione };
                foreach (var y in x.aziendeattivitadatiannuali)
                    nuovaentity.ListaEsercizi.Add(GestioneDB.CopiaProprieta(y, new Aziendeattivitadatiannuali()));
                listaentity.Add(nuovaentity);
            }
            return listaentity;
        }

        /// <summary>
        /// The company's legal representative or administrator (the positions 025's balance sheet
        /// reads as such), or null.
        /// </summary>
        public Aziendecarichprinevani GetCaricaSociale()
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            var carica = DNROCc.aziendecarichprinevani.FirstOrDefault(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.Carica == 1 || x.Carica == 2 || x.Carica == 3 || x.Carica == 7 || x.Carica == 13));
            return carica == null ? null : GestioneDB.CopiaProprieta(carica, new Aziendecarichprinevani());
        }

        /// <summary>
        /// The yearly data of the current company.
        /// </summary>
        public ObservableCollection<Aziendedatiannuali> GetDatiAnnuali()
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            return new ObservableCollection<Aziendedatiannuali>(DNROCc.aziendedatiannuali.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente).ToList()
                .Select(x => GestioneDB.CopiaProprieta(x, new Aziendedatiannuali())));
        }

        /// <summary>
        /// The contracts of the company; index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse(int idazienda)
        {
            ObservableCollection<Aziendeappaltocommessa> listaentity = new ObservableCollection<Aziendeappaltocommessa> { new Aziendeappaltocommessa() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeappaltocommessa.Where(c => c.aziendeappalto.IdAzienda == idazienda).ToList())
                listaentity.Add(new Aziendeappaltocommessa { Id = x.Id, Descrizione = x.Descrizione, Cantiere = x.Cantiere });
            return listaentity;
        }

        /// <summary>
        /// The sites of the company; index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri(int idazienda)
        {
            ObservableCollection<Aziendecantieri> listaentity = new ObservableCollection<Aziendecantieri> { new Aziendecantieri() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendecantieri.Where(c => c.IdAzienda == idazienda).ToList())
                listaentity.Add(new Aziendecantieri { Id = x.Id, Descrizione = x.Descrizione });
            return listaentity;
        }

        /// <summary>
        /// The cost centres; index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> listaentity = new ObservableCollection<Centricosto> { new Centricosto() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.centricosto.ToList())
                listaentity.Add(new Centricosto { Id = x.Id, Descrizione = x.Descrizione });
            return listaentity;
        }

        /// <summary>
        /// Every sector of activity with its client, supplier and partner accounts in the chart
        /// idstruttura (unset where the chart has none).
        /// </summary>
        public ObservableCollection<Settoriattivita> GetSettoriAttivita(int idstruttura)
        {
            ObservableCollection<Settoriattivita> listaentity = new ObservableCollection<Settoriattivita>();
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            var conti = DNROCc.settoriattivitaconti.Where(c => c.IdStruttura == idstruttura).ToList();
            foreach (var x in DNROCc.settoriattivita.ToList())
            {
                Settoriattivita item = new Settoriattivita { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione };
                item.ContoCliente = conti.FirstOrDefault(c => c.IdSettore == x.Id && c.Tipo == "C")?.Conto;
                item.ContoFornitore = conti.FirstOrDefault(c => c.IdSettore == x.Id && c.Tipo == "F")?.Conto;
                item.ContoSocio = conti.FirstOrDefault(c => c.IdSettore == x.Id && c.Tipo == "S")?.Conto;
                listaentity.Add(item);
            }
            return listaentity;
        }

        /// <summary>
        /// The assets of the activity (0: every activity of the current company), each with its
        /// movements.
        /// </summary>
        public ObservableCollection<Cespitianagrafica> LeggiCespitiGruppi(int idattivita)
        {
            ObservableCollection<Cespitianagrafica> listaentity = new ObservableCollection<Cespitianagrafica>();
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.cespitianagrafica.Include(c => c.cespitimovimenti)
                .Where(c => c.aziendeattivita.IdAziende == InfoGlobali.IdAziendaCorrente && (idattivita == 0 || c.IdAttivita == idattivita)).ToList())
            {
                Cespitianagrafica cespite = GestioneDB.CopiaProprieta(x, new Cespitianagrafica());
                foreach (var y in x.cespitimovimenti)
                    cespite.ListaMovimenti.Add(GestioneDB.CopiaProprieta(y, new Cespitimovimenti()));
                listaentity.Add(cespite);
            }
            return listaentity;
        }

        public ObservableCollection<Cespitivoci> LeggiCespitiVoci()
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            return new ObservableCollection<Cespitivoci>(DNROCc.cespitivoci.ToList().Select(x => GestioneDB.CopiaProprieta(x, new Cespitivoci())));
        }

        public ObservableCollection<Cespitiraccordi> LeggiCespitiRaccordi()
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            return new ObservableCollection<Cespitiraccordi>(DNROCc.cespitiraccordi.ToList().Select(x => GestioneDB.CopiaProprieta(x, new Cespitiraccordi())));
        }
    }
}
