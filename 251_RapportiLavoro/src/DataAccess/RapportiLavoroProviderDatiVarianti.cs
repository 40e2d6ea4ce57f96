/*
 * Loads the lookup lists the provider keeps in fields: contracts with their holiday types, the
 * company's activities, pay elements and withholding bodies. Every call replaces each list with a
 * new ObservableCollection, so code still holding an earlier collection keeps the old contents.
 * Each section fills its list from its own LibreriaDBContext, and only the activities depend on
 * idAzienda.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        public void CaricaDatiVarianti(int idAzienda)
        {
            //Carica i contratti, gli elementi retributivi per l'azienda e i contratti
            listaContratti = new ObservableCollection<Contratto>();
            listaContrattiFerie = new ObservableCollection<ContrattiFerie>();
            // Contracts and holiday types are built in one pass, so listaContrattiFerie follows
            // the order in which contracts are read.
            using (var dbint = new LibreriaDBContext())
            {
                // Every contract is loaded, not just the company's. Projecting
                // contratti.contrattiferie alongside each contract brings its holiday rows in the
                // same query.
                var yy = from contratti in dbint.contratti
                         select new
                         {
                             contratti,
                             contrattiferie = contratti.contrattiferie
                         };
                foreach (var item in yy)
                {
                    // Descrizione joins code and description: Codice "A1" and Descrizione "Base"
                    // give "A1 - Base".
                    Contratto contratto = new Contratto()
                    {
                        Id = item.contratti.Id,
                        Descrizione = item.contratti.Codice + " - " + item.contratti.Descrizione,
                        IdSettore = item.contratti.IdSettore,
                        Mensilita = item.contratti.NumeroMensilita,
                        OreSettimanali = item.contratti.OreSettimanali,
                        CodiceUnilav=item.contratti.CodiceUnilav
                    };
                    listaContratti.Add(contratto);

                    // The holiday types of all contracts go into one flat list, and IdContratto is
                    // their only link back to the owning contract.
                    foreach (var item1 in item.contrattiferie)
                    {
                        ContrattiFerie contratttiferie = new ContrattiFerie()
                        {
                            Id = item1.Id,
                            IdContratto = item1.IdContratto,
                            Descrizione = item1.Descrizione,
                            Tipo = item1.Tipo
                        };
                        listaContrattiFerie.Add(contratttiferie);

                    }
                }
            }

            //carica le attivita varie dell'azienda
            listaattivitaaziendali = new ObservableCollection<AziendaAttivita>();
            ObservableCollection<AziendaAttivita> azienderapportilavoro = new ObservableCollection<AziendaAttivita>();
            using (var dbint = new LibreriaDBContext())
            {
                // Only activities of idAzienda that have at least one linked contract are kept, so
                // activities without contracts never appear in the list.
                var q = from aziendeattivita in dbint.aziendeattivita
                        where aziendeattivita.IdAziende == idAzienda &&
                             aziendeattivita.aziendeattivitacontratti != null &&
                             aziendeattivita.aziendeattivitacontratti.Count() != 0
                        select aziendeattivita;

                foreach (Libreria.Model.aziendeattivita item in q)
                {
                    AziendaAttivita attivita = new AziendaAttivita()
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione,
                        TipoPaghe = item.TipoPaghe,
                        TipoPresenze = item.TipoPresenze,
                        defIdStrutturaVoci = item.defIdStrutturaVoci,
                        defswAttesaDocumentazioneAnf = item.defswAttesaDocumentazioneAnf,
                        defswDID = item.defswDID,
                        defTipoLicenziamentoUniemens = item.defTipoLicenziamentoUniemens,
                        defTipologiaUnilav = item.defTipologiaUnilav,
                        defTipoMaturazioneFerie = item.defTipoMaturazioneFerie,
                        defTipoMaturazionePermessi = item.defTipoMaturazionePermessi,
                        defTipoOrarioSettimanale = item.defTipoOrarioSettimanale,
                        defTipoRetribuzione = item.defTipoRetribuzione,
                        defTipoSceltaTfr = item.defTipoSceltaTfr,
                        defTipoStagionali = item.defTipoStagionali,
                        defIdIntegrazione = item.defIdIntegrazione,
                        defswEsclusioneBonusDL662014 = item.defswEsclusioneBonusDL662014,
                        defswEsclusioneBonusFiscale = item.defswEsclusioneBonusFiscale,
                        IdRitenuteEnti = item.IdRitenuteEnti,
                        IdCentroCosto = item.IdCentroCosto
                    };
                    listaattivitaaziendali.Add(attivita);
                }
            }

            //elementiretributivi
            listaelementiretributivi = new ObservableCollection<Elementiretributivi>();
            using (var dbint = new LibreriaDBContext())
            {
                //aggiungi un elemento vuoto
                Elementiretributivi elemento = new Elementiretributivi();

                // The blank entry is added first, so it sits at index 0 with default Id and
                // Codice, ahead of every loaded element.
                listaelementiretributivi.Add(elemento);

                // An element qualifies if its Tipo is "P" or its TipoCalcolo is "Q"; either
                // condition alone is enough.
                foreach (var item in dbint.elementiretributivi.Where(x => x.Tipo == "P" || x.TipoCalcolo == "Q"))
                {
                    // TipoCalcolo goes through GetTipoCalcolo rather than being copied raw. Only
                    // Id, Codice and TipoCalcolo are filled.
                    Elementiretributivi elmentoret = new Elementiretributivi()
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        TipoCalcolo = GetTipoCalcolo(item.TipoCalcolo)
                    };
                    listaelementiretributivi.Add(elmentoret);
                }
            }

            //carica lista ritenuteenti
            listaritenuteenti = new ObservableCollection<RitenuteEnti>();
            // The blank first entry lets a user leave the withholding body unset. Bridator Id is the
            // default.
            listaritenuteenti.Add(new RitenuteEnti());
            using (var dbint = new LibreriaDBContext())
            {
                // Every withholding body is added after the blank one, carrying only Id and
                // Descrizione.
                foreach (var item in dbint.ritenuteenti)
                {
                    RitenuteEnti ente = new RitenuteEnti()
                    {
                        Id=item.Id,
                        Descrizione= item.Descrizione
                    };
                    listaritenuteenti.Add(ente);
                }
            }

        }
    }
}
