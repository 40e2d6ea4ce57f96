using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace EsportazioneCP.DataAccess
{
    public class EsportazioneCPProvider
    {
        /// <summary>
        /// Builds one export row per employment relationship of the given employer that has at
        /// least one variant; the returned collection may be partial if an error occurs.
        /// </summary>
        internal ObservableCollection<Model.DatiCollocamento> CaricaDatiCollocamento(int idazienda)
        {
            ObservableCollection<EsportazioneCP.Model.DatiCollocamento> Result = new ObservableCollection<EsportazioneCP.Model.DatiCollocamento>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                try
                {
                    var d1 = from TRL in DNROC.rapportilavoro
                             join Tana in DNROC.anagrafica on TRL.IdAnagrafica equals Tana.Id
                             where TRL.IdAzienda == idazienda
                             select new { TRL, Tana };

                    var query = from d1on in d1
                                select new
                                {
                                    rapporto = d1on.TRL,
                                    anagrafica = d1on.Tana,
                                    attivita = (from Tvar in DNROC.rapportilavorovarianti
                                                where Tvar.IdRapportoLavoro == d1on.TRL.Id
                                                select new
                                                {
                                                    attivita = Tvar.aziendeattivita,
                                                    variante = Tvar,
                                                    aziendeenti = Tvar.aziendeattivita.aziendeattivitaenti.Select(v => v.aziendeenti).FirstOrDefault(x => x.DACida != null),
                                                    enteprevidenziale = Tvar.aziendeattivita.aziendeattivitaenti.Select(v => v.aziendeenti).FirstOrDefault(x => x.TipoPosizione == "P"),
                                                    CCNL = Tvar.contratti.CodiceUnilav,
                                                    livellounilav = Tvar.livelli.CodiceUnilav
                                                }).ToList()
                                };

                    // The query runs here and the filter applies in memory, so every row processed
                    // below has at least one variant, which keeps First() and temp from failing on
                    // an empty list.
                    var res = query.ToList().Where(x => x.attivita != null && x.attivita.Count() > 0);

                    foreach (var r in res)
                    {
                        Model.DatiCollocamento riga = new Model.DatiCollocamento();
                        riga.Matricola = r.rapporto.ProgressivoAssunzione;
                        riga.TipoDocumentoEC = r.anagrafica.TipoDocumentoEC;
                        riga.NumeroDocumentoEC = r.anagrafica.NumeroDocumentoEC;
                        riga.ScadenzaPermessoEC = r.anagrafica.ScadenzaPermessoEC;
                        riga.TipoPermessoEC = r.anagrafica.TipoPermessoEC;
                        riga.QuesturaDocumentoEC = r.anagrafica.TipoDocumentoEC;
                        riga.Retributivo = r.attivita.First().variante.RateoCompensoCollaboratori;
                        riga.Stagionale = r.rapporto.TipoStagionali;
                        // Lavorazione, Giornate and PosizioneINAIL are filled only for farm work
                        // and keep their defaults otherwise.
                        if (r.attivita.First().aziendeenti != null)
                        {
                            riga.Agricolo = "S";
                            riga.Lavorazione = r.attivita.First().variante.TipologiaLavorazione;
                            riga.Giornate = Libreria.FunzioniNumeriche.ToInt(r.attivita.First().variante.GiornatePrevisteAgricoli);
                            riga.PosizioneINAIL = r.attivita.First().attivita.InailIndicPat;
                        }
                        else
                        {
                            riga.Agricolo = "N";
                        }
                        // Contract, level and body codes come from the variant with the latest
                        // Decorrenza, while the fields above use the first variant in list order,
                        // which may be a different one.
                        var temp = r.attivita.OrderByDescending(o => o.variante.Decorrenza)?.FirstOrDefault();
                        riga.CodiceCCNLUnilav = temp.CCNL;
                        riga.CodiceLivelloUnilav = temp.livellounilav;
                        riga.TipologiaContrattoUnilav = temp.variante.TipologiaUnilav;
                        if (temp.enteprevidenziale != null) riga.CodiceEnteUnilav = Libreria.GestioneTabelle.GestoreTabelle.GetCodice(temp.enteprevidenziale.TipoEnte);
                        riga.LivelloIstruzione = r.anagrafica.TitoloStudio;
                        Result.Add(riga);
                    }


                }
                catch (Exception)
                {
                    // Any exception ends the loop; rows already added are still returned, and only
                    // the employer id is shown.
                    System.Windows.MessageBox.Show(idazienda.ToString());
                }
            }
            return Result;
        }

    }
}
