/*
 * Reads and writes a contract's pay items and their calculation rows, deletes everything that
 * depends on a contract, and builds lookup lists for the editing screens. Each method opens its
 * own LibreriaDBContext and disposes it before returning, so no tracked entities or other state
 * carry over between calls. The write methods stage every removal and addition in that context and
 * commit them with a single call to Libreria.GestioneDB.Salvadati. Saving a pay item discards its
 * stored calculation rows and rebuilds them from two caller-supplied lists. CaricaCalcoliVocipaga
 * reads those rows back, filtered by Tipo.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Threading;
using Libreria.DataAccess;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using LibreriaWS.DataAccess;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using Contratti.Extension;
using Contratti.Model;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {

        /// <summary>
        /// Deletes a pay item and its calculation rows, matching on itemdacanc.Id only. Returns
        /// whatever Salvadati reports for the save.
        /// </summary>
        internal bool CancellaVocipaga(Contratti.Model.Vocipaga itemdacanc)
        {
            //Cancella tutti i dettagli voci paga collegate
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Projects the pay item id together with the ids of bridator calculation rows, so one
                // query finds whether the item exists and which rows belong to it.
                var cancitem = context.vocipaga.Select(vocipaga => new { idvoce = vocipaga.Id,
                    idvocipagacalcoli = ((from vocipagacalcoli in context.vocipagacalcoli where vocipagacalcoli.IdVoce == vocipaga.Id
                                         select vocipagacalcoli.Id)).ToList() }).FirstOrDefault(z => z.idvoce == itemdacanc.Id);
                // If no pay item has this id, nothing is removed, but the save below still runs
                // and bridator result is still returned.
                if (cancitem != null )
                {
                    // Each calculation row is loaded by id and then marked for removal. The parent
                    // row is marked last, and none of these removals reach the database until the
                    // single save below.
                    foreach (var item in cancitem.idvocipagacalcoli)
                        context.Remove(context.vocipagacalcoli.FirstOrDefault(x => x.Id == item));
                    context.Remove(context.vocipaga.FirstOrDefault(x => x.Id == cancitem.idvoce));
                }
                // Commits every staged removal in one save.
                return Libreria.GestioneDB.Salvadati(context);
            }


        }


        /// <summary>
        /// Inserts or updates a pay item from itemdarec. Its calculation rows are replaced by the
        /// contents of the two lists, so rows missing from both lists are deleted. On return,
        /// itemdarec.Id holds the stored row's id.
        /// </summary>
        internal bool AggiornaVocipaga(Contratti.Model.Vocipaga itemdarec, ObservableCollection<Contratti.Model.Vocipagacalcoli> listacalcolidatobase, ObservableCollection<Contratti.Model.Vocipagacalcoli> listacalcolimoltiplicatore)
        {
            bool nuovo = false;
            if (itemdarec.Id == 0)
                nuovo = true;

            //Aggiorna dettaglio
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // When no stored row has this id, for example an Id of 0 on an unsaved item, a new
                // entity is created and added to the context. Otherwise the tracked row is updated
                // in place.
                var item = context.vocipaga.FirstOrDefault(z => z.Id == itemdarec.Id);
                // Only an existing item has stored calculation rows to clear. They are marked for
                // removal before the lists below add their replacements.
                if (item == null)
                {
                    item = new Libreria.Model.vocipaga();
                    context.Add(item);
                }
                else
                {
                    //cancella tutti i dettagli collegati
                    foreach (var idvocipagacalcoli in (from vocipagacalcoli in context.vocipagacalcoli
                                                       where vocipagacalcoli.IdVoce == itemdarec.Id
                                                       select vocipagacalcoli.Id).ToList())
                        context.Remove(context.vocipagacalcoli.FirstOrDefault(x => x.Id == idvocipagacalcoli));
                }


                // Copies the edited fields onto the tracked entity. The context sends only the
                // changed values when it saves.
                item.Codice = itemdarec.Codice;
                item.Descrizione = itemdarec.Descrizione;
                item.IdContratto = itemdarec.IdContratto;
                item.Codice = itemdarec.Codice;
                item.Descrizione = itemdarec.Descrizione;
                item.CodiceDm = itemdarec.CodiceDm;
                item.CollegamentoElemento = itemdarec.CollegamentoElemento;
                item.CollegamentoMaggiorazione = itemdarec.CollegamentoMaggiorazione;
                // Null and zero are both stored as null. For example, a CollegamentoElemento of 0
                // is saved as null and a value of 5 is saved as 5. The same rule applies to the
                // two lines after this one.
                item.CollegamentoElemento = (itemdarec.CollegamentoElemento ?? 0) == 0 ? null : itemdarec.CollegamentoElemento;
                item.CollegamentoMaggiorazione = (itemdarec.CollegamentoMaggiorazione ?? 0) == 0 ? null : itemdarec.CollegamentoMaggiorazione;
                item.CollegamentoPresenze = (itemdarec.CollegamentoPresenze ?? 0) == 0 ? null : itemdarec.CollegamentoPresenze;
                item.EsenzioneGiornaliera = itemdarec.EsenzioneGiornaliera;
                item.LimiteDiaria = itemdarec.LimiteDiaria;
                item.PercentualeImponibileFiscale = itemdarec.PercentualeImponibileFiscale;
                item.PercentualeImponibilprineVane = itemdarec.PercentualeImponibilprineVane;
                item.PercentualeRetribuzione = itemdarec.PercentualeRetribuzione;
                item.ProspettoContabileSezione = itemdarec.ProspettoContabileSezione;
                item.ProspettoContabileRigo = itemdarec.ProspettoContabileRigo;
                item.ProspettoContabileSottrazione = itemdarec.ProspettoContabileSottrazione;
                item.QuadroDm = itemdarec.QuadroDm;
                item.Registro = itemdarec.Registro;
                item.swDetassazionePremi = itemdarec.swDetassazionePremi;
                item.swDetassazioneMance = itemdarec.swDetassazioneMance;
                item.swDetassazioneTurismo = itemdarec.swDetassazioneTurismo;
                item.swEsclusioneStampa = itemdarec.swEsclusioneStampa;
                item.swForzaturaDisoccupazione = itemdarec.swForzaturaDisoccupazione;
                item.swImponibile1 = itemdarec.swImponibile1;
                item.swImponibile2 = itemdarec.swImponibile2;
                item.swImponibile3 = itemdarec.swImponibile3;
                item.swImponibile4 = itemdarec.swImponibile4;
                item.swImponibile5 = itemdarec.swImponibile5;
                item.swImponibile6 = itemdarec.swImponibile6;
                item.swImponibileMalattia = itemdarec.swImponibileMalattia;
                item.swRetribuzioniAccessorieInpdap = itemdarec.swRetribuzioniAccessorieInpdap;
                item.Tipo = itemdarec.Tipo;
                item.TipoAnzianita = itemdarec.TipoAnzianita;
                item.TipoCompetenza = itemdarec.TipoCompetenza;
                item.TipoMoltiplicatore = itemdarec.TipoMoltiplicatore;
                item.TipoImponibileFiscale = itemdarec.TipoImponibileFiscale;
                item.TipoImponibilprineVane = itemdarec.TipoImponibilprineVane;
                item.TipoVoceAutomatica = itemdarec.TipoVoceAutomatica;
                item.VoceRichiamata = itemdarec.VoceRichiamata;
                item.TipoRetribuzioneEnpals = itemdarec.TipoRetribuzioneEnpals;
                item.swRimborsiSpese = itemdarec.swRimborsiSpese;
                item.swRimborsiSpeseSoggettiIrap = itemdarec.swRimborsiSpeseSoggettiIrap;

                // Hour-bank settings are copied as they are, with no zero-to-null conversion.
                item.IdBancaOre = itemdarec.IdBancaOre;
                item.BancaOreTipo = itemdarec.BancaOreTipo;

                item.TipoRetribuzionePM = itemdarec.TipoRetribuzionePM;
                item.PercentualeAccantonamento = itemdarec.PercentualeAccantonamento;
                item.CollegamentoOreGiornaliere = itemdarec.CollegamentoOreGiornaliere;

                item.TipoRetribuzioniAccessorie = itemdarec.TipoRetribuzioniAccessorie;

                item.swBonusCarburante = itemdarec.swBonusCarburante;
                item.swFringeBenefits = itemdarec.swFringeBenefits;
                item.swCompensoSportivo = itemdarec.swCompensoSportivo;
                item.swEsclusioneEsoneroL2342021 = itemdarec.swEsclusioneEsoneroL2342021;



                //Riempie nuovamente la tabella dei calcoli
                foreach (Contratti.Model.Vocipagacalcoli recorddett in listacalcolidatobase)
                {
                    Libreria.Model.vocipagacalcoli nuovodett = new Libreria.Model.vocipagacalcoli();
                    item.vocipagacalcoli.Add(nuovodett);
                    nuovodett.Progressivo = recorddett.Progressivo;
                    nuovodett.Tipo = recorddett.Tipo;
                    nuovodett.TipoValore = recorddett.TipoValore;
                    nuovodett.Valore = recorddett.Valore;
                    nuovodett.Operazione = recorddett.Operazione;

                }

                // Rows from the second list go into the same table. They are told apart from the
                // first list's rows only by the Tipo value copied from each record, which is what
                // CaricaCalcoliVocipaga filters on.
                foreach (Contratti.Model.Vocipagacalcoli recorddett in listacalcolimoltiplicatore)
                {
                    Libreria.Model.vocipagacalcoli nuovodett = new Libreria.Model.vocipagacalcoli();
                    item.vocipagacalcoli.Add(nuovodett);
                    nuovodett.Progressivo = recorddett.Progressivo;
                    nuovodett.Tipo = recorddett.Tipo;
                    nuovodett.TipoValore = recorddett.TipoValore;
                    nuovodett.Valore = recorddett.Valore;
                    nuovodett.Operazione = recorddett.Operazione;

                }


                // Saves the pay item, the removed calculation rows and the new calculation rows
                // together.
                bool result = Libreria.GestioneDB.Salvadati(context);
                // After a save, item.Id holds the key generated for a new row. Copying it back
                // lets the caller's object refer to the stored record.
                itemdarec.Id = item.Id;
                return result;
            } //using
        }


        /// <summary>
        /// Deletes a contract's dependent data in one save: its pay items with their calculation
        /// rows, its selection headers with their selections and selection items, and its
        /// supplements with their profiles.
        /// </summary>
        internal void CancellaContratto(int idcontratto)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                //Legge le voci paga del contratto
                var vocipaga = context.vocipaga.Where(x => x.IdContratto == idcontratto).ToList();
                //Cancella le voci paga e i calcoli
                foreach (var recordvoce in vocipaga)
                {
                    // Runs one query per pay item to collect that item's calculation rows.
                    var vocipagacalcoli = context.vocipagacalcoli.Where(z => z.IdVoce == recordvoce.Id).ToList();
                    foreach (var recordvocipagacalcoli in vocipagacalcoli)
                        context.Remove(recordvocipagacalcoli);
                    context.Remove(recordvoce);
                }

                //Legge i testata di selezione di voci paga
                var listavocipagaselezionitestata = context.vocipagaselezioni.Where(x => x.IdContratto == idcontratto && x.Tipo == null).ToList();

                // A header is a vocipagaselezioni row whose Tipo is null. Its selections are rows
                // in the same table whose IdSelezione equals the header's id. Each selection's
                // items in vocipagaselezionivoci reference the selection's id in turn.
                foreach (var recordtestata in listavocipagaselezionitestata)
                {
                    //Legge le selezioni di voci paga
                    var vocipagaselezioni = context.vocipagaselezioni.Where(z => z.IdSelezione == recordtestata.Id).ToList();
                    //Cancella le voci del dettaglio
                    foreach (var recorddettaglio in vocipagaselezioni)
                    {
                        //Cancella le voci collegate alla selezione
                        var vocipagaselezionivoci = context.vocipagaselezionivoci.Where(z => z.IdSelezione == recorddettaglio.Id).ToList();
                        // Items are marked for removal before their selection, and selections
                        // before their header, so each level goes before the row it references.
                        foreach (var recordvoce in vocipagaselezionivoci)
                            context.Remove(recordvoce);


                        context.Remove(recorddettaglio);
                    }

                    context.Remove(recordtestata); //Cancella il record di testata

                }


                //Leggo l'anagrafica delle integrazioni
                var integrazioni = context.integrazioni.Where(x => x.IdContratto == idcontratto).ToList();
                // Each supplement is removed after bridator profile rows, which reference it through
                // IdIntegrazioni.
                foreach (var recordintegrazione in integrazioni)
                {
                    // Profiles are found through IdIntegrazioni, one query per supplement.
                    var integrazioniprofili = context.integrazioniprofili.Where(z => z.IdIntegrazioni == recordintegrazione.Id).ToList();
                    foreach (var recorddettaglio in integrazioniprofili)
                        context.Remove(recorddettaglio);
                    context.Remove(recordintegrazione);
                }

                // The boolean returned by Salvadati is discarded, so the caller gets no indication
                // of whether the deletion was saved.
                Libreria.GestioneDB.Salvadati(context);
            }
        }



        /// <summary>
        /// Builds the attendance-code selection list from every presenzecodici row, copying Id,
        /// Codice and Descrizione. The list is sorted by Descrizione.
        /// </summary>
        internal ObservableCollection<PresenzeCodici> CaricaCodiciPresenza()
        {
            ObservableCollection<PresenzeCodici> lista = new ObservableCollection<PresenzeCodici>();
            // The empty first entry gives the selection list a "no attendance code" choice. The
            // default string ordering puts bridator null Descrizione before any non-null one, so it
            // normally stays at the top after sorting.
            PresenzeCodici item = new PresenzeCodici();
            lista.Add(item);

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Enumerates the whole table with no filter. The context stays open until the loop
                // ends.
                foreach (var record in context.presenzecodici)
                {
                    item = new PresenzeCodici();
                    item.Id = record.Id;
                    item.Codice = record.Codice;
                    item.Descrizione = record.Descrizione;
                    lista.Add(item);
                }
            }

            // OrderBy is a stable sort, so codes with the same Descrizione keep the order in which
            // the query returned them. A new collection is returned and the unsorted one is
            // dropped.
            ObservableCollection<PresenzeCodici> listaord = new ObservableCollection<PresenzeCodici>( lista.OrderBy(o => o.Descrizione));

            return listaord;
        }


        /// <summary>
        /// Builds the pay-element selection list, copying only Id and Codice. Descrizione is left
        /// unset on every entry.
        /// </summary>
        internal ObservableCollection<ElementiRetributivi> CaricaElementiPersonali()
        {
            ObservableCollection<ElementiRetributivi> lista = new ObservableCollection<ElementiRetributivi>();
            // Empty first entry for "no pay element". Bridator null Codice sorts before non-null codes.
            ElementiRetributivi item = new ElementiRetributivi();
            lista.Add(item);

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                //Carica solo gli elementi con tipo calcolo "Q"
                foreach (var record in context.elementiretributivi.Where(x => x.TipoCalcolo == "Q"))
                {
                    // Only elements whose TipoCalcolo is "Q" reach this point, because of the
                    // filter above.
                    item = new ElementiRetributivi();
                    item.Id = record.Id;
                    item.Codice = record.Codice;
                    lista.Add(item);
                }
            }

            // Sorts by Codice. Equal codes keep the order in which the query returned them.
            ObservableCollection<ElementiRetributivi> listaord = new ObservableCollection<ElementiRetributivi>(lista.OrderBy(o => o.Codice));

            return listaord;
        }




        /// <summary>
        /// Loads the calculation rows of one pay item for one Tipo, so the two row groups that
        /// AggiornaVocipaga writes can be read back separately. Unlike on save, Id and IdVoce are
        /// copied here too.
        /// </summary>
        internal ObservableCollection<Vocipagacalcoli> CaricaCalcoliVocipaga(int idvoce, string tipo)
        {
            ObservableCollection<Contratti.Model.Vocipagacalcoli> lista = new ObservableCollection<Contratti.Model.Vocipagacalcoli>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                //Legge solo i calcoli della voce paga desiderata
                foreach (var record in context.vocipagacalcoli.Where(x => x.IdVoce == idvoce && x.Tipo == tipo))
                {
                    Contratti.Model.Vocipagacalcoli item = new Contratti.Model.Vocipagacalcoli();
                    item.Id = record.Id;
                    item.IdVoce = record.IdVoce;
                    item.Progressivo = record.Progressivo;
                    item.Tipo = record.Tipo;
                    item.TipoValore = record.TipoValore;
                    item.Valore = record.Valore;
                    item.Operazione = record.Operazione;
                    lista.Add(item);
                }
            }

            // Sorts by Progressivo. For example, stored rows with Progressivo 3, 1 and 2 come back
            // as 1, 2, 3, whatever order the database returns them in.
            ObservableCollection<Contratti.Model.Vocipagacalcoli> listaord = new ObservableCollection<Contratti.Model.Vocipagacalcoli>(lista.OrderBy(o => o.Progressivo));

            return listaord;
        }

    }
}
