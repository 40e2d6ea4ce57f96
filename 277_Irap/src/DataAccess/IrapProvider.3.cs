/*
 * Loads one company's workers on fixed-term contracts for a year and marks which of their
 * contracts are selected. CaricaStagionali queries contract variants joined to contracts and keeps
 * the rows classed D. It folds them into one Anagrafiche per worker, whose distinct Rapporti are
 * kept newest hire first. A second pass drops workers whose latest contract ended before the year,
 * then sums the days worked since the start of anno-2. When that total and the contract count are
 * high enough, it selects the contracts active in the year.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Irap.DataAccess
{
    public partial class IrapProvider : ZENRELORModel
    {
        #region --- Letture Stagionali ---

        /// <summary>
        /// Carica le anagrafiche di tipo stagionale
        /// </summary>
        /// <param name="idazienda"></param>
        /// <param name="anno"></param>
        /// <returns></returns>
        internal ObservableCollection<Irap.Model.Anagrafiche> CaricaStagionali(int idazienda, int anno)
        {
            // datainizio and datafine span the calendar year anno; dataprimo opens a look-back
            // from 1 January of anno-2, so for anno N the window covers N-2 through N.
            DateTime datainizio = new DateTime(anno, 1, 1);    //primogennaiodellanno
            DateTime datafine = new DateTime(anno, 12, 31);    //dataultimodelmese
            DateTime dataprimo = new DateTime(anno-2, 1, 1);    //primogennaiodeldueinduemenoanno

            ObservableCollection<Irap.Model.Anagrafiche> listaAnagrafiche = new ObservableCollection<Irap.Model.Anagrafiche>();

            using (var db = new LibreriaDBContext())
            {
                // The command timeout of 600 seconds must be set on this context before the query
                // below runs.
                db.Database.SetCommandTimeout(600);

                // Keeps the company's contracts hired by datafine that are either open or ended
                // between dataprimo and datafine; a contract ended after datafine is excluded.
                // Each row is a variant, so one contract can appear several times. A row is D when
                // it has a planned end date or one of the two listed Unilav codes, otherwise I.
                var Anagrafiche = from Trlv in db.rapportilavorovarianti
                                  join Trl in db.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
                                  where Trlv.aziendeattivita.aziende.Id == idazienda
                                  && Trl.DataAssunzione <= datafine
                                  && (Trl.DataLicenziamento == null || Trl.DataLicenziamento <= datafine)
                                  && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= dataprimo)
                                  select new
                                  {
                                      IdRapportoLavoro = Trl.Id,
                                      IdRapportoLavoroVarianti = Trlv.Id,
                                      IdAnagrafica = Trl.anagrafica.Id,
                                      IdAziendeAttivita = Trlv.IdAziendeAttivita,
                                      CodiceAziendeAttivita = Trlv.aziendeattivita.Codice,
                                      ProgressivoAssunzione = Trl.ProgressivoAssunzione,
                                      swDeduzioneIrapStagionali = Trl.swDeduzioneIrapStagionali,
                                      DataAssunzione = Trl.DataAssunzione,
                                      RagionprineVane = Trl.anagrafica.RagionprineVane,
                                      CodiceFiscale = Trl.anagrafica.CodiceFiscale,
                                      Sesso = Trl.anagrafica.Sesso,
                                      DataNascita = Trl.anagrafica.DataNascita,
                                      PosizioneInail = Trlv.IdPosizioneInail,
                                      PercentualeEsenzioneInail = Trlv.qualifiche.PercentualeEsenzioneInail,
                                      Qualifica = Trlv.qualifiche,
                                      TipoPaghe = Trlv.aziendeattivita.TipoPaghe,
                                      DataTermine = Trl.DataTerminePrevista,
                                      TipologiaAssunzione = Trlv.TipologiaUnilav,
                                      swDisabile = Trl.anagrafica.swInabile,
                                      DataLicenziamento = Trl.DataLicenziamento,
                                      ComuneSede = Trlv.aziendeattivita.aziendesedi == null ? Trlv.aziendeattivita.aziende.anagrafica.ComuneLegale : Trlv.aziendeattivita.aziendesedi.anagrafica.ComuneLegale,
                                      Contratto = Trlv.contratti,
                                      EnteInps = Trlv.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.TipoEnte == 1215).aziendeenti,
                                      RapportoLavoro = Trl,
                                      //tipo assunzione D=Determinato I=Indeterminato
                                      tipoassunzione = Trl.DataTerminePrevista != null || Trlv.TipologiaUnilav == "A.02.00" || Trlv.TipologiaUnilav == "A.02.01" ? "D" : "I",
                                      Stato = Trl.Stato,
                                      TipoStagionali = Trl.TipoStagionali
                                  };

                // ToList runs the query, and the ordering by ProgressivoAssunzione happens in
                // memory; it sets the order in which workers and contracts are first met below.
                var lista = Anagrafiche.ToList().OrderBy(z => z.ProgressivoAssunzione);
                foreach (var item in lista.Where(x=>x.tipoassunzione == "D") )
                {
                    Irap.Model.Anagrafiche anagrafica;
                    // Workers are matched by anagrafica Id, so all contracts of a person share one
                    // entry. An entry is created only together with its first contract, so every
                    // ListaRapportiLavoro built here holds at least one item.
                    anagrafica = listaAnagrafiche.FirstOrDefault(x => x.Id == item.IdAnagrafica);
                    if (anagrafica == null)
                    {
                        anagrafica = new Irap.Model.Anagrafiche();
                        anagrafica.Id = item.IdAnagrafica;
                        anagrafica.RagionprineVane = item.RagionprineVane;
                        anagrafica.CodiceFiscale = item.CodiceFiscale;
                        anagrafica.ListaRapportiLavoro = new ObservableCollection<Irap.Model.Rapporti>();
                        listaAnagrafiche.Add(anagrafica);
                    }
                    // Repeated variant rows of the same contract are skipped; only the first row
                    // seen sets the contract's fields.
                    Irap.Model.Rapporti rapporto = anagrafica.ListaRapportiLavoro.FirstOrDefault(x => x.Id == item.IdRapportoLavoro);
                    if (rapporto == null)
                    {
                        rapporto = new Irap.Model.Rapporti();
                        rapporto.Id = item.IdRapportoLavoro;
                        rapporto.ProgressivoAssunzione = item.ProgressivoAssunzione;
                        rapporto.DataAssunzione = item.DataAssunzione;
                        rapporto.DataLicenziamento = item.DataLicenziamento;
                        rapporto.Stato = item.Stato;
                        rapporto.TipoStagionali = item.TipoStagionali;
                        // Contracts already flagged swDeduzioneIrapStagionali start selected; the
                        // later filters can add selections but never clear one.
                        if (item.swDeduzioneIrapStagionali == true)
                            rapporto.Selezione = true;

                        anagrafica.ListaRapportiLavoro.Add(rapporto);
                        // The collection is rebuilt after each add so that contracts stay newest
                        // hire first, which the First() checks below rely on to read the latest
                        // contract.
                        anagrafica.ListaRapportiLavoro = new ObservableCollection<Irap.Model.Rapporti>(anagrafica.ListaRapportiLavoro.OrderByDescending(o => o.DataAssunzione));
                    }

                }
            }

            // Step 1 keeps a worker only if the latest contract is open or ended in anno or later.
            ObservableCollection<Irap.Model.Anagrafiche> listaSelAnagrafiche = new ObservableCollection<Irap.Model.Anagrafiche>();
            //filtri
            foreach (var anagrafica in listaAnagrafiche)
            {
                //1 Se l'anagrafica non è stata licenziata prima dell'anno continua
                if (anagrafica.ListaRapportiLavoro.First().DataLicenziamento == null ||
                     anagrafica.ListaRapportiLavoro.First().DataLicenziamento.Value.Year >= anno)
                {
                    //2 Verifica delle giornate lavorate -> 120
                    //  Se maggiore o uguale di 120 le deduce tutte
                    int nGiorni = 0;
                    foreach (var rapporto in anagrafica.ListaRapportiLavoro)
                    {
                        // Each contract is clamped to the window from dataprimo to datafine before
                        // its days are added.
                        DateTime primaData = rapporto.DataAssunzione;
                        if (primaData < dataprimo)
                            primaData = dataprimo;

                        DateTime ultimaData = datafine;
                        if (rapporto.DataLicenziamento != null && rapporto.DataLicenziamento < datafine)
                            ultimaData = rapporto.DataLicenziamento.Value;

                        // Both ends count, hence the +1; a contract from 1 June to 30 September of
                        // anno gives 121 + 1 = 122 days.
                        nGiorni = nGiorni + (ultimaData.Subtract(primaData).Days) + 1;
                    }
                    //3 Se la somma di giorni è almeno 120 e c'è almeno un altro contratto allora seleziono i rapporti attivi nell'anno
                    if (nGiorni >= 120 && anagrafica.ListaRapportiLavoro.Count() >= 2)
                    {
                        // With at least 120 days over two or more contracts, every contract open
                        // or ended on or after datainizio is selected; older contracts keep their
                        // current Selezione.
                        foreach (var rapporto in anagrafica.ListaRapportiLavoro)
                        {
                            if (rapporto.DataLicenziamento == null || rapporto.DataLicenziamento >= datainizio)
                                rapporto.Selezione = true;
                        }
                    }
                    // A worker who passed step 1 is kept whether or not step 3 selected anything.
                    listaSelAnagrafiche.Add(anagrafica);
                }
            }
            // The result is ordered by RagionprineVane; the contracts inside each worker stay
            // newest first.
            ObservableCollection<Irap.Model.Anagrafiche> listaSelAnagraficheordinata = new ObservableCollection<Irap.Model.Anagrafiche>(listaSelAnagrafiche.OrderBy(o => o.RagionprineVane));
            // The result can be empty when no D contracts match or every worker fails step 1.
            return listaSelAnagraficheordinata;
        }
        #endregion
    }
}
