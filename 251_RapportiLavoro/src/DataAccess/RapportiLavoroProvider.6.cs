/*
 * Reads and writes employment-relationship data for the partial provider class. Each database
 * method opens its own short-lived LibreriaDBContext, maps rows to model objects with
 * GestioneDB.CopiaProprieta and saves through GestioneDB.Salvadati, returning that boolean.
 * Updates look a row up by Id and insert it when absent, and deletes return false when nothing
 * matches. A few getters return lists already held in fields of the partial class instead of
 * querying, and some lists start with an empty placeholder entry.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
		#region GET

        /// <summary>
        /// Reads from the in-memory listaContrattiFerie rather than the database, and copies each
        /// match into a new ContrattiFerie, so the returned items are separate instances from those
        /// in the field.
        /// </summary>
        public ObservableCollection<ContrattiFerie> GetContrattiFerie(int idContratto,string tipo)
        {
            ObservableCollection<ContrattiFerie> LocalLista = new ObservableCollection<ContrattiFerie>();
            // The list always starts with an empty ContrattiFerie, so two matching rows give a
            // list of three items with the blank one at index 0.
            LocalLista.Add(new ContrattiFerie());
            foreach (var riferimento in listaContrattiFerie.Where(x=>x.IdContratto==idContratto && x.Tipo==tipo))
            {
                ContrattiFerie rif = new ContrattiFerie();
                rif = (ContrattiFerie)GestioneDB.CopiaProprieta(riferimento, rif);
                LocalLista.Add(rif);
            }
            return LocalLista;
        }

        /// <summary>
        /// Always returns at least the empty ProfiloFondo; profiles are loaded only for the given
        /// pension fund.
        /// </summary>
        internal ObservableCollection<ProfiloFondo> GetProfiliFondi(int? FondoFiltro)
        {
            ObservableCollection<ProfiloFondo> LocalLista = new ObservableCollection<ProfiloFondo>();
            LocalLista.Add(new ProfiloFondo());
            // With no fund selected the query is skipped and the result holds only the blank
            // entry.
            if (FondoFiltro == null) return LocalLista;
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                foreach (fondipensioneprofili profilo in Local.fondipensioneprofili.Where(x => x.IdFondiPensione == FondoFiltro))
                {
                    // A profile with no description is shown by bridator Id, so the entry never has a
                    // blank label.
                    ProfiloFondo prof = new ProfiloFondo() { Id = profilo.Id, Descrizione = (!string.IsNullOrEmpty(profilo.Descrizione)) ? profilo.Descrizione : "Profilo Id " + profilo.Id };
                    LocalLista.Add(prof);

                }
                return LocalLista;
            }
        }

        public ObservableCollection<RitenuteEnti> GetRitenuteEnti()
        {
            // Returns the field itself, so a caller that adds or removes items changes the
            // provider's own list.
            return listaritenuteenti;
        }

        /// <summary>
        /// Removes the link row between a withholding body (IdRitenuta) and a variant
        /// (IdRapportilavorovarianti); only the first matching link is removed, and false means
        /// either no link or a failed save.
        /// </summary>
        public bool CancellaEnte(int idritenuteenti, int idattivitacorrente)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                rapportipelrelixnti Detrazione = Local.rapportipelrelixnti.FirstOrDefault(x => x.IdRapportilavorovarianti == idattivitacorrente && x.IdRitenuta == idritenuteenti);
                if (Detrazione != null)
                {
                    Local.Remove(Detrazione);
                    return GestioneDB.Salvadati(Local);
                }
                return false;
            }
        }

        /// <summary>
        /// Unlike the other list getters, no blank first entry is added, so an activity with no
        /// linked bodies gives an empty list.
        /// </summary>
        public ObservableCollection<RitenuteEnti> GetEntiAttivita(int idattivita)
        {
            ObservableCollection<RitenuteEnti> LocalLista = new ObservableCollection<RitenuteEnti>();
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                // The withholding body is included so that bridator Id and description can be read in
                // the loop.
                foreach (rapportipelrelixnti entiattivita in Local.rapportipelrelixnti.Include("ritenuteenti").Where(x => x.IdRapportilavorovarianti == idattivita))
                {
                    LocalLista.Add(new RitenuteEnti() { Id=entiattivita.ritenuteenti.Id, Descrizione=entiattivita.ritenuteenti.Descrizione});
                }
                return LocalLista;
            }
        }

        /// <summary>
        /// Inserts the link only when the same variant/body pair is not already stored; a duplicate
        /// returns false just like a failed save, so the caller cannot tell the two apart.
        /// </summary>
        public bool AggiornaEnteRapporto(int idritenuteenti, int idattivitacorrente)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                rapportipelrelixnti RapportoDaRec = Local.rapportipelrelixnti.FirstOrDefault(x => x.IdRapportilavorovarianti == idattivitacorrente && x.IdRitenuta == idritenuteenti);
                if (RapportoDaRec != null)
                    return false;
                RapportoDaRec = new rapportipelrelixnti();
                RapportoDaRec.IdRapportilavorovarianti = idattivitacorrente;
                RapportoDaRec.IdRitenuta = idritenuteenti;
                Local.Add(RapportoDaRec);
                return GestioneDB.Salvadati(Local);
            }
        }

        public ObservableCollection<Rapportilavoro730> GetAssistenzaFiscale(int idazienda, int iddipendente)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                ObservableCollection<Rapportilavoro730> Lista730 = new ObservableCollection<Rapportilavoro730>();
                foreach (rapportilavoro730 Rapporto730 in Local.rapportilavoro730.Where(x => x.IdAzienda == idazienda && x.IdAnagrafica == iddipendente))
                {
                    Rapportilavoro730 Rap730 = new Rapportilavoro730();
                    GestioneDB.CopiaProprieta(Rapporto730, Rap730);
                    Lista730.Add(Rap730);
                }
                return Lista730;
            }
        }

        /// <summary>
        /// Insert-or-update keyed on dato730.Id: an Id with no matching row creates a new one, with
        /// person and company set before the full property copy.
        /// </summary>
        public bool AggiornaAssistenzaFiscale(Rapportilavoro730 dato730)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                rapportilavoro730 Dipendente730 = Local.rapportilavoro730.FirstOrDefault(x => x.Id == dato730.Id);
                if (Dipendente730 == null)
                {
                    Dipendente730 = new rapportilavoro730();
                    Dipendente730.IdAnagrafica = dato730.IdAnagrafica;
                    Dipendente730.IdAzienda = dato730.IdAzienda;
                    Local.Add(Dipendente730);
                }
                GestioneDB.CopiaProprieta(dato730, Dipendente730);
                bool ritorno = GestioneDB.Salvadati(Local);
                // The saved row's Id is written back to dato730 only on success, so calling this
                // again with the same object updates instead of inserting a second row.
                if (ritorno) dato730.Id = Dipendente730.Id;
                return ritorno;
            }
        }

        public bool CancellaAssistenzaFiscale(Rapportilavoro730 dato730)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                rapportilavoro730 Dipendente730 = Local.rapportilavoro730.FirstOrDefault(x => x.Id == dato730.Id);
                if (Dipendente730 == null)
                {
                    return false;
                }
                Local.Remove(Dipendente730);
                return GestioneDB.Salvadati(Local);
            }
        }

        internal ObservableCollection<Azienda> GetAziende()
        {
            return listaaziende;
        }

        public ObservableCollection<Caaf> GetListaCaaf()
        {
            return listacaaf;
        }

        public ObservableCollection<AnagraficaOneri> GetOneri(int IdAnagrafe)
        {
            ObservableCollection<AnagraficaOneri> LocalLista = new ObservableCollection<AnagraficaOneri>();
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                foreach (anagraficaoneri Onere in Local.anagraficaoneri.Where(x => x.IdAnagrafica == IdAnagrafe))
                {
                    AnagraficaOneri riga = new AnagraficaOneri();
                    GestioneDB.CopiaProprieta(Onere, riga);
                    LocalLista.Add(riga);
                }
            }
            return LocalLista;
        }

        /// <summary>
        /// On update only the three amount/year fields are written; IdAnagrafica and IdTabella are
        /// set only for a new row, so an existing charge keeps its owner and table reference.
        /// </summary>
        public bool AggiornaOneri(AnagraficaOneri item)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                anagraficaoneri riga = Local.anagraficaoneri.FirstOrDefault(x => x.Id == item.Id);
                if (riga == null)
                {
                    riga = new anagraficaoneri();
                    riga.IdAnagrafica = item.IdAnagrafica;
                    riga.IdTabella = item.IdTabella;
                    Local.Add(riga);
                }
                riga.AmmontareDetrazione = item.AmmontareDetrazione;
                riga.Anno = item.Anno;
                riga.ImportoSpesa = item.ImportoSpesa;
                return GestioneDB.Salvadati(Local);
            }
        }

        public bool CancellaOnere(AnagraficaOneri item)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                anagraficaoneri riga = Local.anagraficaoneri.FirstOrDefault(x => x.Id == item.Id);
                if (riga == null)
                {
                    return false;
                }
                Local.Remove(riga);
                return GestioneDB.Salvadati(Local);
            }
        }

        /// <summary>
        /// Removes every charge of the person for the given year; when none match, Salvadati is
        /// still called and its result returned.
        /// </summary>
        internal bool CancellaOneri(int AnnoOnereCorrente, int idanagrafe)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                IQueryable<anagraficaoneri> oneri = Local.anagraficaoneri.Where(oneri => oneri.IdAnagrafica == idanagrafe && oneri.Anno == AnnoOnereCorrente);
                foreach (anagraficaoneri riga in oneri)
                {
                    Local.Remove(riga);
                }
                return GestioneDB.Salvadati(Local);
            }
        }


        /// <summary>
        /// Sorting by Decorrenza descending before FirstOrDefault picks the variant with the latest
        /// start for this relationship; null when it has none, otherwise the object built by
        /// CreaAttivita from that Id.
        /// </summary>
        public Rapportilavorovarianti GetUltimoVariante(int idRapportoLavoro)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                var rapportovariante = Local.rapportilavorovarianti.OrderByDescending(x => x.Decorrenza).FirstOrDefault(x => x.IdRapportoLavoro == idRapportoLavoro);
                if (rapportovariante == null) return null;
                return CreaAttivita(rapportovariante.Id);
            }
        }

        public bool AggiornaRapportiLavoro(int idanagrafe, Rapportilavoro rappdarec)
        {
            if (rappdarec == null) return false;
            // For a new record the caller's ProgressivoAssunzione is kept; for an existing one it
            // is replaced below by the stored value.
            int ProgressivoAssunzioneOriginale = rappdarec.ProgressivoAssunzione;
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                rapportilavoro record = Local.rapportilavoro.FirstOrDefault(x => x.Id == rappdarec.Id);
                if (record == null)
                {
                    record = new rapportilavoro();
                    record.IdAnagrafica = idanagrafe;
                    Local.Add(record);
                }
                else ProgressivoAssunzioneOriginale = record.ProgressivoAssunzione;

                // CopiaProprieta overwrites record with every copied property, including
                // ProgressivoAssunzione, which is why it is restored on the next line.
                GestioneDB.CopiaProprieta(rappdarec, record);

                record.ProgressivoAssunzione = ProgressivoAssunzioneOriginale;

                // Both month and year must be present; the stored value is month times 100 plus
                // the last two digits of the year, so month 3 with a year ending in 07 gives 3 *
                // 100 + 7 = 307.
                if (rappdarec.MeseInizioTesoreria != null && rappdarec.AnnoInizioTesoreria != null)
                    record.MeseInizioVersamentoTesoreria = ((int)rappdarec.MeseInizioTesoreria * 100) + rappdarec.AnnoInizioTesoreria % 100;

                rappdarec.DataUltimaModifica = DateTime.Now;
                if (GestioneDB.Salvadati(Local))
                {
                    // The generated or existing Id is copied back so the caller's object matches
                    // the saved row.
                    rappdarec.Id = record.Id;
                    return true;
                }
                return false;
            }

        }

        internal ObservableCollection<Tabelle> GetTipiRetribuzione()
        {
            return tipiretribuzione;
        }

        /// <summary>
        /// Each account is copied and then labelled with the bank description found in listabanche
        /// by a numeric code cut from the IBAN.
        /// </summary>
        public ObservableCollection<Conticorrenti> GetContiCorrenti(int idAnagrafica)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                ObservableCollection<Conticorrenti> Lista = new ObservableCollection<Conticorrenti>();
                foreach (conticorrenti Riga in Local.conticorrenti.Where(x => x.IdAnagrafica == idAnagrafica))
                {
                    Conticorrenti Elemento = new Conticorrenti();
                    GestioneDB.CopiaProprieta(Riga, Elemento);
                    int riferimentoStringaIban = 0;
                    try
                    {
                        // Takes the five characters after the country code, check digits and
                        // national check character (for an Italian IBAN, the bank code); e.g.
                        // characters "03069" become 3069, used as the listabanche Id.
                        riferimentoStringaIban = Convert.ToInt32(Riga.Iban.Substring(5, 5));
                    }
                    catch
                    {
                        // A null, too short or non-numeric IBAN leaves the code at 0; the warning
                        // is shown only for a non-null IBAN starting with "IT", and the row is
                        // still added.
                        if (Riga.Iban != null && Riga.Iban.StartsWith("IT"))
                            System.Windows.MessageBox.Show("Iban formalmente non valido");
                    }
                    Tabelle RigaTabelle = listabanche.FirstOrDefault(x => x.Id == riferimentoStringaIban);
                    if (RigaTabelle != null)
                        Elemento.Descrizione = RigaTabelle.Descrizione;
                    Lista.Add(Elemento);
                }
                return Lista;
            }
        }

        /// <summary>
        /// Clears swPredefinito on all existing accounts of the same person before adding the new
        /// one; whether the new account becomes the default depends on the flag copied from conto,
        /// and both changes are saved by one Salvadati call.
        /// </summary>
        internal bool AggiungiContoCorrente(Conticorrenti conto)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                foreach (conticorrenti righe in Local.conticorrenti.Where(x => x.IdAnagrafica == conto.IdAnagrafica))
                {
                    righe.swPredefinito = false;
                }
                conticorrenti Riga = new conticorrenti();
                Riga = (conticorrenti)GestioneDB.CopiaProprieta(conto, Riga);
                Local.Add(Riga);
                bool ritorno = GestioneDB.Salvadati(Local);
                // On success the new row's Id is copied back to conto.
                if (ritorno) conto.Id = Riga.Id;
                return ritorno;
            }
        }

        /// <summary>
        /// Inserts when no row has this Id; unlike AggiungiContoCorrente it leaves other accounts'
        /// swPredefinito flags untouched.
        /// </summary>
        public bool AggiornaContoCorrente(Conticorrenti ContoCorrentePredefinito)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                conticorrenti Riga = Local.conticorrenti.FirstOrDefault(x => x.Id == ContoCorrentePredefinito.Id);
                if (Riga == null)
                {
                    Riga = new conticorrenti();
                    Local.Add(Riga);
                }
                Riga = (conticorrenti)GestioneDB.CopiaProprieta(ContoCorrentePredefinito, Riga);
                return GestioneDB.Salvadati(Local);
            }
        }

        internal bool CancellaContoCorrente(Conticorrenti ContoCorrentePredefinito)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                conticorrenti Rimuovo = Local.conticorrenti.FirstOrDefault(x => x.Id == ContoCorrentePredefinito.Id);
                if (Rimuovo != null)
                {
                    Local.Remove(Rimuovo);
                    return GestioneDB.Salvadati(Local);
                }
                return false;
            }
        }

        /// <summary>
        /// Clears swPredefinito on every other account of the same person; the chosen account's own
        /// flag is not set here, and the save result is discarded.
        /// </summary>
        internal void RendiPredefinito(Conticorrenti ContoCorrentePredefinito)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                foreach (conticorrenti righe in Local.conticorrenti.Where(x => x.IdAnagrafica == ContoCorrentePredefinito.IdAnagrafica && x.Id != ContoCorrentePredefinito.Id))
                    righe.swPredefinito = false;
                GestioneDB.Salvadati(Local);
            }
        }

        public ObservableCollection<Tabelle> GetCommesse(int idazienda)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                ObservableCollection<Tabelle> ListaAppoggio = new ObservableCollection<Tabelle>();
                // The company filter goes through the aziendeappalto navigation, and orders with
                // no aziendeenti are excluded.
                IQueryable<aziendeappaltocommessa> Commesse = Local.aziendeappaltocommessa.Where(comm => comm.aziendeappalto.IdAzienda == idazienda && comm.aziendeenti != null);
                foreach (aziendeappaltocommessa Commessa in Commesse)
                {
                    ListaAppoggio.Add(new Tabelle { Id = Commessa.Id, Descrizione = Commessa.Descrizione });
                }
                return ListaAppoggio;
            }
        }

        /// <summary>
        /// First throws when no anagrafica has this Id; otherwise the full record comes from
        /// GestioneAnagraficaProvider.GetAnagrafica with the same Id.
        /// </summary>
        internal Anagrafica GetAnagraficaCompleta(int idanagrafica)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                anagrafica Adesso = Local.anagrafica.First(x => x.Id == idanagrafica);
                return GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(Adesso.Id);
            }
        }

        /// <summary>
        /// Sets DataProssimoScatto on the variant in memory only; nothing is saved, and nothing
        /// changes when the level is unset, the next step date is already filled, or the level has
        /// no IntervalloScatti.
        /// </summary>
        internal void ControlloScatti(Rapportilavorovarianti variante, DateTime dataassunzione)
        {
            if (variante.IdLivello == null) return;
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                // First throws when the level Id is not in the table; the contract is included so
                // swEdilizia can be read.
                livelli livello = Local.livelli.Include("contratti").First(x => x.Id == variante.IdLivello);
                qualifiche qualifica = Local.qualifiche.FirstOrDefault(x => x.Id == variante.IdQualifica);
                // Variants in a construction contract whose qualification has TipoMalattia "O" get
                // no step date.
                if (livello.contratti.swEdilizia && qualifica != null && qualifica.TipoMalattia == "O") return;
                if (variante.DataProssimoScatto.IsNullOrZero())
                {
                    DateTime addelta = dataassunzione;
                    // Step counting starts from DecorrenzaScatti when it is set, otherwise from
                    // the hiring date.
                    if (!variante.DecorrenzaScatti.IsNullOrZero()) addelta = (DateTime)variante.DecorrenzaScatti;
                    if (livello.IntervalloScatti != null)
                    {
                        addelta = addelta.AddMonths((int)livello.IntervalloScatti);
                        // A result not on the 1st moves to the 1st of the following month:
                        // starting on the 15th with a 24-month interval lands on the 15th, so the
                        // step date becomes the 1st of the next month.
                        if (addelta.Day != 1) addelta = new DateTime(addelta.Year, addelta.Month, 1).AddMonths(1);
                        variante.DataProssimoScatto = addelta;
                    }
                }
            }
        }

        internal int GetProgressivoAssunzioni(int idaziendacorrente)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                try
                {
                    // Max over the company's hiring numbers plus one; e.g. highest 41 gives 42.
                    int rifer = Local.rapportilavoro.Where(rapporti => rapporti.IdAzienda == idaziendacorrente).Select(rapporti => rapporti.ProgressivoAssunzione).Max();
                    return rifer + 1;
                }
                catch (Exception)
                {
                    // Max on an empty sequence of int throws, so a company with no relationships
                    // starts at 1; any other error also yields 1.
                    return 1;
                }
            }
        }

        /// <summary>
        /// True only when the person exists and DataInabilita is strictly after 1 January of
        /// AnnoCorrente; a date exactly on 1 January, no date, or an unknown Id all give false.
        /// </summary>
        internal bool inabile(int idfamiliare, int AnnoCorrente)
        {
            using (LibreriaDBContext Local = new LibreriaDBContext())
            {
                anagrafica familiare = Local.anagrafica.FirstOrDefault(x => x.Id == idfamiliare);
                if (familiare != null)
                {
                    if (familiare.DataInabilita == null) return false;
                    else return (DateTime)familiare.DataInabilita > new DateTime(AnnoCorrente, 1, 1);
                }
                return false;
            }
        }
		#endregion
    }
}
