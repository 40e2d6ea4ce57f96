using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Edilizia.Model;
using Libreria.Model;

namespace Edilizia.DataAccess
{
    public partial class EdiliziaProvider
    {
        /// <summary>
        /// Fills two flat lists for one fund, year and month: one row per employee record and one
        /// row per job-site record, linked by the employment id in Id and IdDipendente.
        /// </summary>
        internal void GetRiepilogoDipendenti(int idcassaedilecorrente, int AnnoCorrente, int MeseCorrente, out ObservableCollection<Edilizia.Model.RiepilogoDipendente> datidipendenti, out ObservableCollection<RiepilogoDipendenteCantiere> daticantieri)
        {
            datidipendenti = new ObservableCollection<RiepilogoDipendente>();
            daticantieri = new ObservableCollection<RiepilogoDipendenteCantiere>();

            using (var db = new LibreriaDBContext())
            {
                // Job-site rows are projected inside the same query, so navigation properties are
                // read from the projection and not loaded lazily after the context is disposed.
                var qry = from dato in db.datiedililavoratore
                          where dato.IdEnte == idcassaedilecorrente && dato.Anno == AnnoCorrente && dato.Mese == MeseCorrente
                          orderby dato.rapportilavoro.anagrafica.RagionprineVane
                          select new
                          {
                              // The whole entity is selected so all hour and taxable fields are
                              // available without listing each one in the projection.
                              datiedililavoratore = dato,
                              dipendente = dato.rapportilavoro.anagrafica.RagionprineVane,
                              datiedililavorocantiere = dato.datiedililavorocantiere.Select(daticantiere => new
                              {
                                  datocantiere = daticantiere,
                                  appalto = daticantiere.aziendeappaltocommessa
                              })
                          };

                // The query runs while iterating, so this loop must stay inside the using block
                // that owns the context.
                foreach (var dato in qry)
                {
                    var datiedililavoratore = dato.datiedililavoratore;

                    var dipendente = new RiepilogoDipendente()
                    {
                        Dipendente = dato.dipendente,
                        ImponibileContributivo = datiedililavoratore.ImponibileContributivo,
                        ImponibileGNF = datiedililavoratore.ImponibileGNF,
                        ImponibileTFR = datiedililavoratore.ImponibileTFR,
                        OreAssenze = datiedililavoratore.OreAssenzeGiustificate,
                        OreCarenza = datiedililavoratore.OreCarenza,
                        OreCig = datiedililavoratore.OreCig,
                        OreCongedi = datiedililavoratore.OreCongedi,
                        OreFerie = datiedililavoratore.OreFerie,
                        OreInfortunio = (decimal?)(datiedililavoratore.OreInfortunio),
                        OreMalattia = datiedililavoratore.OreMalattia,
                        OrePermNonRetr = datiedililavoratore.OrePermessiNonRetribuiti,
                        Id = datiedililavoratore.IdRapportoLavoro.Value,
                    };
                    datidipendenti.Add(dipendente);
                    // caricamento dati cantieri
                    foreach (var cantieri in dato.datiedililavorocantiere)
                    {
                        var newdatocantiere = new RiepilogoDipendenteCantiere();
                        var datocantiere = cantieri.datocantiere;

                        newdatocantiere.IdDipendente = datiedililavoratore.IdRapportoLavoro.Value;
                        // A job-site row with no linked contract gives a null appalto here and
                        // throws.
                        newdatocantiere.Commessa = cantieri.appalto.Descrizione;
                        newdatocantiere.OreFeste = datocantiere.OreFestivita;
                        newdatocantiere.OreOrdinarie = datocantiere.OreOrdinarie;
                        newdatocantiere.ImponibileGNF = datocantiere.ImponibileGNF;
                        newdatocantiere.ImponibileContributivo = datocantiere.ImponibileContributivo;

                        daticantieri.Add(newdatocantiere);
                    }
                }
            }
        }

        /// <summary>
        /// Returns one row per month per employee of the company for the year, holding the sum of
        /// the two holiday-fund accruals.
        /// </summary>
        internal ObservableCollection<RiepilogoAnno> CaricaRiepilogoAnno(int idazienda, int annoCorrente)
        {
            ObservableCollection<Edilizia.Model.RiepilogoAnno> xdati = new ObservableCollection<RiepilogoAnno>();
            using (var db = new LibreriaDBContext())
            {
                var qrydati = from Tedi in db.datiedililavoratore
                              where (Tedi.rapportilavoro.IdAzienda == idazienda
                              && Tedi.Anno == annoCorrente
                              && (Tedi.AccantonamentoGNF != null || Tedi.AccantonamentoGNFMalInf!=null))
                              select new RiepilogoAnno()
                              {
                                  IdAnagrafica = Tedi.rapportilavoro.IdAnagrafica,
                                  Dipendente = Tedi.rapportilavoro.anagrafica.RagionprineVane,
                                  CassaEdile = Tedi.aziendeenti.casseedili.Descrizione,
                                  Mese = Tedi.Mese,
                                  Accantonamento = Libreria.FunzioniNumeriche.ToDecimal(Tedi.AccantonamentoGNF)+Libreria.FunzioniNumeriche.ToDecimal(Tedi.AccantonamentoGNFMalInf)
                              };
                // The collection is materialized here because the context is disposed when the
                // using block ends.
                xdati = new ObservableCollection<RiepilogoAnno>(qrydati);
            }
            return xdati;
        }



    }
}
