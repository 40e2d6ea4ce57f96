using Controlli;
using EsportazioneCP.Model;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> ListAz = new ObservableCollection<Aziende>();

            using (var ctx = new LibreriaDBContext())
            {
                // Including the registry record avoids a null anagrafica when reading the name and
                // tax codes below.
                var qy = ctx.aziende.Include("anagrafica");
                foreach (var tmp in qy)
                {
                    Aziende Item = new Aziende();
                    Item.Id = (int)tmp.Id;
                    Item.Codice = tmp.Codice;
                    Item.RagionprineVane = tmp.anagrafica.RagionprineVane;
                    Item.CodiceFiscale = tmp.anagrafica.CodiceFiscale;
                    Item.PartitaIva = tmp.anagrafica.PartitaIva;
                    // Falls back to the company name when no internal description is set, so the
                    // field is never left empty for display.
                    if (String.IsNullOrEmpty(tmp.anagrafica.DescrizioneInterna))
                        Item.DescrizioneInterna = tmp.anagrafica.RagionprineVane;
                    else
                        Item.DescrizioneInterna = tmp.anagrafica.DescrizioneInterna;

                    Item.IdAnagrafica = tmp.anagrafica.Id;
                    Item.IdStudio = tmp.Studio;
                    ListAz.Add(Item);
                }
            }

            return ListAz;
        }

        internal aziendecarichprinevani CaricaRappresentante(int idazienda)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // Takes the lowest-Id charge of one of these five kinds whose appointment has no
                // end date. It returns null when the company has no current representative, so
                // callers must handle null.
                aziendecarichprinevani Contratto = ctx.aziendecarichprinevani.OrderBy(x => x.Id).FirstOrDefault(x => x.IdAziende == idazienda && (x.Carica == (int)TipiCarica.Titolare || x.Carica == (int)TipiCarica.RappresentanteLegale || x.Carica == (int)TipiCarica.Amministratore ||
                                                                                                                    x.Carica == (int)TipiCarica.LiquidatorePersonaFisica || x.Carica == (int)TipiCarica.CuratoreFallimentarePersonaFisica) && x.DataFineNomina == null);
                return Contratto;
            }
        }

        internal ObservableCollection<aziendeinailposizioni> CaricaPosizioniINAIL(int idazienda, bool swcodicitravaso)
        {
            ObservableCollection<aziendeinailposizioni> ListPosizioni = new ObservableCollection<aziendeinailposizioni>();

            using (var ctx = new LibreriaDBContext())
            {
                List<aziendeinailposizioni> ListINAIL = ctx.aziendeinailposizioni.OrderBy(x => x.Id).Where(x => x.IdAzienda == idazienda).ToList();

                //se richiesto rinumero i codici travaso delle posizioni

                if (swcodicitravaso)
                {
                    // Codes restart at 1 on every call and follow ascending Id, so the same
                    // positions always get 1..n in the same order.
                    int lg = 1;
                    foreach (aziendeinailposizioni PosINAIL in ListINAIL)
                    {
                        // The list was read before the loop, so the tracked row is fetched again
                        // by Id and both copies get the same code: the database row and the
                        // returned object.
                        aziendeinailposizioni Item = ctx.aziendeinailposizioni.First(x => x.Id == PosINAIL.Id);
                        Item.CodiceTravaso = lg;
                        PosINAIL.CodiceTravaso = lg;
                        // Saving once per position means a failure partway leaves the earlier
                        // positions renumbered and the later ones keeping their old codes.
                        ctx.SaveChanges();

                        lg++;
                    }
                }

                ListPosizioni = new ObservableCollection<aziendeinailposizioni>(ListINAIL);
            }

            return ListPosizioni;
        }

        internal ObservableCollection<aziendeenti> CaricaPosizioniINPS(int idazienda)
        {
            ObservableCollection<aziendeenti> ListEnti = new ObservableCollection<aziendeenti>();

            using (var ctx = new LibreriaDBContext())
            {
                // Only INPS positions with a registration number of at least 10 characters are
                // returned. Shorter or null numbers are skipped.
                var qy = ctx.aziendeenti.OrderBy(x => x.Id).Where(x => x.IdAziende == idazienda && (x.TipoEnte == (int)TipiEnte.INPS) && x.Matricola != null && x.Matricola.Length >= 10);
                ListEnti = new ObservableCollection<aziendeenti>(qy);
            }

            return ListEnti;
        }

        internal ObservableCollection<aziendeenti> CaricaPosizioniAgricole(int idazienda)
        {
            ObservableCollection<aziendeenti> ListEnti = new ObservableCollection<aziendeenti>();

            using (var ctx = new LibreriaDBContext())
            {
                // A position counts as agricultural only when the CIDA, progressive and
                // municipality fields are all filled: null, zero or an empty string excludes it.
                var qy = ctx.aziendeenti.OrderBy(x => x.Id).Where(x => x.IdAziende == idazienda && (x.TipoEnte == (int)TipiEnte.INPS) && x.DACida != null && x.DACida != 0 && x.DAProgressivo != null && x.DAProgressivo != 0 && x.DAComune != null && x.DAComune != "");
                ListEnti = new ObservableCollection<aziendeenti>(qy);
            }

            return ListEnti;
        }
    }
}
