using Libreria.DataContext;
using Libreria.Model;
using System;
using Edilizia.Model;
using System.Linq;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;

namespace Edilizia.DataAccess
{
    public partial class EdiliziaProvider
    {
        public string GetCodiceFiscaleConsulente(int idazienda)
        {
            using LibreriaDBContext dbContext = new();

            // Joins company to bridator consulting firm and then to that firm's registry entry. Returns
            // null when nothing matches, despite the non-null return type.
            return (from aziende in dbContext.aziende
                    join studio in dbContext.studio on aziende.Studio equals studio.Id
                    join anagrafica in dbContext.anagrafica on studio.IdAnagrafica equals anagrafica.Id
                    where aziende.Id == idazienda
                    select anagrafica.CodiceFiscale).FirstOrDefault()!;
        }
        /// <summary>
        /// Viene Restituito un Oggetto composto da un datiAppaltoCommessa e da un oggetto anagrafica
        /// dell'impresa a cui è affidato il cantiere
        /// </summary>
        /// <param name="idcantiere">Viene passato l'id del lavoro da ricercare</param>
        /// <returns></returns>
        internal CNCE_Cantiere GetAnagraficaCantiere(int idcantiere)
        {
            // The context is disposed on return, so every value is copied out before leaving this
            // block.
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                var datiappaltocommessa = (from aziendeappaltocommessa in dbContext.aziendeappaltocommessa
                                           join aziendeappalto in dbContext.aziendeappalto on aziendeappaltocommessa.IdAziendaAppalto equals aziendeappalto.Id

                                           where aziendeappaltocommessa.Id == idcantiere
                                           select new
                                           {
                                               commessa = aziendeappaltocommessa,
                                               aziendeappalto = aziendeappalto,
                                               anagraficacommittente = aziendeappalto.anagrafica,
                                               daticantiere = aziendeappaltocommessa.aziendecantieri
                                           }).FirstOrDefault();
                // Returns null when no job has this id or bridator contract company row is missing,
                // because the join is an inner join.
                if (datiappaltocommessa == null)
                {
                    return (null);
                }

                CNCE_Cantiere Cantiere = new CNCE_Cantiere();

                Comuni? c = null;

                Cantiere.CA_CodCantiereCE = datiappaltocommessa.commessa.CECodiceCassa;
                Cantiere.CA_CodiceUnivocoCongruita = datiappaltocommessa.commessa.CodiceIdentificativoMUT;

                // Site fields are filled only when the job has a linked worksite with a town set;
                // otherwise the record carries just the fund and conformity codes.
                if (datiappaltocommessa.daticantiere != null && datiappaltocommessa.daticantiere.Comune != null)
                {
                    // The town is looked up in the cached town list held by RicercaComuneProvider,
                    // not queried from this context.
                    c = RicercaComuneProvider.ListaComuni.FirstOrDefault(a => a.Id == datiappaltocommessa.daticantiere.Comune);
                    Cantiere.CA_CAP = c.Cap;
                    // The street type is looked up only when the worksite has one; First() throws
                    // if no table row has that internal code.
                    if (datiappaltocommessa.daticantiere.TipoIndirizzo != null)
                        Cantiere.CA_TipoVia = GestoreTabelle.GetTabellaTampone(8).Where(a => a.CodiceInterno == datiappaltocommessa.daticantiere.TipoIndirizzo).First().Descrizione.Trim();
                    Cantiere.CA_CodiceComune = c.CodiceCatastale;
                    Cantiere.CA_Comune = c.Descrizione;
                    // Locality and town name both take the town description.
                    Cantiere.CA_Localita = c.Descrizione;
                    Cantiere.CA_Provincia = c.CodiceAuto;
                    Cantiere.CA_Indirizzo = datiappaltocommessa.daticantiere.Indirizzo;
                    Cantiere.CA_Denominazione = datiappaltocommessa.daticantiere.Descrizione;
                    Cantiere.CA_NumeroCivico = datiappaltocommessa.daticantiere.NumeroCivico;
                }



                return (Cantiere);
            }
        }
    }
}
