/*
 * Loads the lookup data for a net-pay list and writes payment results back to the database. Each
 * method that reads or writes tables opens its own database context and disposes it before
 * returning, so no context is shared between calls. Reading methods project rows into model
 * objects and return them in observable collections, and the public Get methods hand the work to
 * private loaders. GetCedoliniTipi can insert a missing pay-period row before it returns the list.
 * The update methods take list entries and set a flag or an account id on each linked row, saving
 * after every row.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Specialized;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneDB;
using Libreria.GestioneTabelle;
using Libreria.Model;
using ListaNetti.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Documents;

namespace ListaNetti.DataAccess
{
    public partial class ListaNettiProvider
    {
        /// <summary>
        /// Builds the company list with legal address, codes and bank accounts. The ABI bank table
        /// and the address-type table are read into memory first, so each account and address can
        /// be resolved without another query per company.
        /// </summary>
        private ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Tabelle> ltababi = new ObservableCollection<Tabelle>();
            using (LibreriaFilesContext db = new LibreriaFilesContext())
            {
                foreach (var record in db.tababi)
                {
                    ltababi.Add(new Tabelle() { Id = record.Abi, Descrizione = record.Descrizione });
                }
            }
            ObservableCollection<Tabelle> ltipiindirizzi = new ObservableCollection<Tabelle>();
            // The collection created on the previous line is replaced here; address types are
            // fetched with null values not allowed.
            ltipiindirizzi = GestoreTabelle.GetTabelle((int)TAB.TipoIndirizzo, ValoreNullo.NonAmmessi);
            //carico le aziende con i relativi conti correnti
            ObservableCollection<Aziende> laziende = new ObservableCollection<Aziende>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The projection returns each company together with its registry record and that
                // record's accounts, so the loop below can read all three without further loading.
                var query = db.aziende.Include("anagrafica").Include("anagrafica.conticorrenti")
                             .Select(c => new
                             {
                                 azienda = c,
                                 anagrafica = c.anagrafica,
                                 conticorrenti = c.anagrafica.conticorrenti
                             });
                foreach (var itemazi in query)
                {
                    Aziende record = new Aziende();
                    record.Id = itemazi.azienda.Id;
                    record.Codice = itemazi.azienda.Codice;
                    record.CodiceFiscale = itemazi.anagrafica.CodiceFiscale;
                    record.PartitaIva = itemazi.anagrafica.PartitaIva;
                    record.RagionprineVane = itemazi.anagrafica.RagionprineVane;
                    record.Indirizzo = itemazi.anagrafica.IndirizzoLegale;
                    record.Localita = itemazi.anagrafica.LocalitaLegale;
                    record.NumeroCivicoLegale = itemazi.anagrafica.NumeroCivicoLegale;
                    record.TipologiaIndirizzoLegale = itemazi.anagrafica.TipologiaIndirizzoLegale;
                    record.CodiceSia = itemazi.anagrafica.CodiceSia;
                    record.CodiceCuc = itemazi.anagrafica.CodiceCuc;
                    // When an address type is set, Indirizzo becomes "type street number", for
                    // example type "VIA", street "Roma", number "5" gives "VIA Roma 5". First
                    // throws if the type id is not in the loaded table.
                    if (FunzioniNumeriche.IsNullOrZero(itemazi.anagrafica.TipologiaIndirizzoLegale) == false)
                    {
                        record.Indirizzo = ltipiindirizzi.First(x => x.Id == itemazi.anagrafica.TipologiaIndirizzoLegale).Descrizione.Trim() + " " +
                                                itemazi.anagrafica.IndirizzoLegale.Trim() + " " + itemazi.anagrafica.NumeroCivicoLegale;
                    }

                    record.LIban = new List<Conticorrenti>();
                    // Only IBANs longer than 10 characters are kept, which keeps Substring(5, 5)
                    // in range. In an Italian IBAN those five characters are the ABI code: for
                    // "IT00A0123412345000000012345" they are "01234", giving 1234. Convert.ToInt32
                    // throws if they are not digits.
                    foreach (var rconto in itemazi.conticorrenti.Where(x => x.Iban != null && x.Iban.Length > 10))
                    {
                        Conticorrenti rc = new Conticorrenti();
                        int abi = Convert.ToInt32(rconto.Iban.Substring(5, 5));
                        // An ABI code missing from the bank table still adds the account, just
                        // without a bank description.
                        Tabelle banca = ltababi.FirstOrDefault(x => x.Id == abi);
                        rc.Id = rconto.Id;
                        rc.Iban = rconto.Iban;
                        rc.Bic = rconto.Bic;
                        rc.swPredefinito = rconto.swPredefinito;
                        if (banca != null)
                            rc.Descrizione = banca.Descrizione;
                        record.LIban.Add(rc);
                    }
                    laziende.Add(record);
                }
            }
            return laziende;
        }

        /// <summary>
        /// Returns the company's activities that are active at some point in the given month. The
        /// month runs from its first day to the day before the first of the next month, so mese 4
        /// gives 1 April to 30 April.
        /// </summary>
        private ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda, int mese, int anno)
        {
            DateTime inizio = new DateTime(anno, mese, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);

            //carico le aziende
            ObservableCollection<Aziendeattivita> lattivita = new ObservableCollection<Aziendeattivita>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var query = db.aziendeattivita.Where(c => c.IdAziende == idazienda)
                    .Select(c => new
                    {
                        c.Id,
                        c.Codice,
                        c.Descrizione,
                        DataInizio = c.DataInizioAttivita,
                        DataFine = c.DataFineAttivita
                    });
                foreach (var item in query)
                {
                    //verifico che l'attivita sia valida 

                    bool swvalida = true;
                    // An activity is dropped only if it starts after the month ends or ends before
                    // the month starts. A start or end date that is null or zero counts as open,
                    // so an activity with neither date is always kept.
                    if (FunzioniNumeriche.IsNullOrZero(item.DataInizio) == false && item.DataInizio > fine)
                        swvalida = false;
                    if (FunzioniNumeriche.IsNullOrZero(item.DataFine) == false && item.DataFine < inizio)
                        swvalida = false;
                    if (swvalida == true)
                    {
                        Aziendeattivita record = new Aziendeattivita();
                        record.Id = item.Id;
                        record.Codice = item.Codice;
                        record.Descrizione = item.Descrizione;
                        lattivita.Add(record);
                    }
                }
            }
            return lattivita;
        }
        /// <summary>
        /// Returns the payment types as generic table records, with the CBI type code as text in
        /// Codice.
        /// </summary>
        private ObservableCollection<Tabelle> CaricaTipiPagamenti()
        {
            ObservableCollection<Tabelle> ltipipagamenti = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var query = db.tipiincassi.Select(c => new
                {
                    c.Id,
                    c.TipoCBI,
                    c.Descrizione
                });
                foreach (var item in query)
                {
                    Tabelle record = new Tabelle();
                    GestioneDB.CopiaProprieta(item, record);
                    // Codice defaults to an empty string so a null or zero TipoCBI never shows as
                    // "0"; a TipoCBI of 48 becomes "48".
                    record.Codice = string.Empty;
                    if (FunzioniNumeriche.IsNullOrZero(item.TipoCBI) == false)
                        record.Codice = item.TipoCBI.ToString();
                    ltipipagamenti.Add(record);
                }
            }
            return ltipipagamenti;

        }

        /// <summary>
        /// Fills address, postcode, city and province on each list entry from its registry record,
        /// changing the entries in place and returning the same collection.
        /// </summary>
        private ObservableCollection<ListaNetti.Model.ListaNetti> CompletaIndirizzo(ObservableCollection<ListaNetti.Model.ListaNetti> listanetti)
        {

            foreach (var record in listanetti)
            {
                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(record.IdAnagrafica);
                record.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
                record.Cap = anagrafica.CapLegale;
                Comuni comunelegale = RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);
                // When the legal municipality cannot be found, a message names the person and the
                // loop goes on, leaving that entry's city and province as they were.
                if (comunelegale == null)
                    MessageBox.Show("Controllare comune legale dipendente " + anagrafica.RagionprineVane);
                else
                {
                    record.Citta = comunelegale.Descrizione;
                    record.Provincia = comunelegale.CodiceAuto;
                }
            }
            return listanetti;
        }
        public  ObservableCollection<Aziende> GetAziende()
        {
            return CaricaAziende();
        }
        public ObservableCollection<Aziendeattivita> GetAttivita(int idazienda,int mese, int anno)
        {
            return CaricaAttivita(idazienda,mese,anno);
        }
        public ObservableCollection<Tabelle> GetTipiPagamenti()
        {
            return CaricaTipiPagamenti();
        }

        public ObservableCollection<ListaNetti.Model.ListaNetti> GetListaNetti(int idazienda,int idcedolinitipi, Tabelle centrocosto, ListaNettiUC parametristampa, int mesecorrente, int annocorrente)
        {
            return CaricaListaNetti(idazienda,idcedolinitipi, centrocosto,parametristampa,mesecorrente, annocorrente);
        }
        /// <summary>
        /// Returns the cost centres sorted by description, with an empty record first.
        /// </summary>
        public ObservableCollection<Tabelle> GetCentriDiCosto()
        {
            ObservableCollection<Tabelle> lcentri = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                lcentri.Add(new Tabelle()); //lo metto sempre perchè è l'elemento zero
                foreach (var centrocosto in db.centricosto.OrderBy(x=>x.Descrizione))
                {
                    lcentri.Add(new Tabelle() { Id = centrocosto.Id, Descrizione = centrocosto.Descrizione });
                }
            }
            return lcentri;
        }

        /// <summary>
        /// Returns the pay-period types for a competence month, first adding an ordinary one if
        /// none matches the fiscal and certification months worked out here. Months are coded as
        /// year * 100 + month.
        /// </summary>
        public ObservableCollection<Cedolinitipi> GetCedoliniTipi(int mese, int anno,string criteriocassa)
        {
            //devo inserire il cedolino corrente se non è presente

            //carico il tipo cedolini
            int mesecompetenza = anno * 100 + mese;

            ObservableCollection<Cedolinitipi> ltipicedolini= new ObservableCollection<Cedolinitipi>();
            ltipicedolini.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The fiscal month is normally the next month, but it is capped at 12 rather than
                // rolling into the next year, so for December the fiscal code equals the
                // competence code.
                int metamese = mese + 1;
                if (metamese > 12)
                {
                    metamese = 12;
                }
                int mesefiscale = anno * 100 + metamese;
                int mesecertificazione = 0;
                //caso cassa a nastro il mese fiscale è il mese seguente al mese di competenza
                if (criteriocassa == "C" || criteriocassa == "N")
                    mesefiscale = mesefiscale;
                else
                    mesefiscale = mesecompetenza;
                // For "C" the certification month follows the fiscal month; for any other value it
                // stays on the competence month. So "N" moves only the fiscal month, and any other
                // value moves neither.
                if (criteriocassa == "C")
                    mesecertificazione = mesefiscale;
                else
                    mesecertificazione = mesecompetenza;

                //carico i cedoliniTipi

                ObservableCollection<cedolinitipi> lcedolinitipi = new ObservableCollection<cedolinitipi>(db.cedolinitipi.Where(x => x.MeseCompetenza == mesecompetenza));
                //se non esiste il cedolino di quel mese lo creo

                if (lcedolinitipi.Count(x=>x.MeseCertificazione== mesecertificazione && x.MeseFiscale== mesefiscale) == 0)
                {
                    // The new ordinary ("O") period is saved at once and also added to the loaded
                    // list, so the caller gets it back along with the existing rows of that
                    // competence month.
                    cedolinitipi record = new cedolinitipi();
                    record.Descrizione = InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    record.MeseCompetenza = mesecompetenza;
                    record.MeseFiscale = mesefiscale;
                    record.MeseCertificazione = mesecertificazione;
                    record.Tipo = "O";
                    db.cedolinitipi.Add(record);
                    GestioneDB.Salvadati(db);
                    lcedolinitipi.Add(record);
                }
                // Every period of the competence month is returned, not only the one matching the
                // computed fiscal and certification months.
                foreach (cedolinitipi cedolino in lcedolinitipi)
                {
                    Cedolinitipi ritorno = new Cedolinitipi();
                    GestioneDB.CopiaProprieta(cedolino, ritorno);
                    ltipicedolini.Add(ritorno);
                }
            }

            return ltipicedolini;
        }

        /// <summary>
        /// Sets the given company bank account on the employment relationship of each list entry.
        /// </summary>
        internal void CambiaIbanAzienda(ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti, int idconto)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in listaNetti)
                {
                    // First throws if a relationship id is missing. Each change is saved on bridator
                    // own, so rows updated before a failure stay saved.
                    rapportilavoro r = db.rapportilavoro.First(x => x.Id == item.IdRapporto);
                    r.IdContoCorrenteAzienda = idconto;
                    db.SaveChanges();
                }
            }

        }

        /// <summary>
        /// Marks as paid every pay-slip row whose id is in an entry's IdCollegati. Each row is
        /// saved on its own, so if First throws on a missing id, rows updated before it stay saved.
        /// </summary>
        internal void AggiornaCedoliniPagati(ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in listaNetti)
                {
                    foreach(int idcollegato in item.IdCollegati)
                    {
                        cedolini record = db.cedolini.First(x => x.Id == idcollegato);
                        record.swPagato = true;
                        db.SaveChanges();
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern as AggiornaCedoliniPagati, but the linked ids are read as advance-payment
        /// rows.
        /// </summary>
        internal void AggiornaAccontiPagati(ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in listaNetti)
                {
                    foreach (int idcollegato in item.IdCollegati)
                    {
                        acconticedolini record = db.acconticedolini.First(x => x.Id == idcollegato);
                        record.swPagato = true;
                        db.SaveChanges();
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern again, with the linked ids read as rows of the cedoliniratei table.
        /// </summary>
        internal void AggiornaCessioniPagate(ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in listaNetti)
                {
                    foreach (int idcollegato in item.IdCollegati)
                    {
                        cedoliniratei record = db.cedoliniratei.First(x => x.Id == idcollegato);
                        record.swPagato = true;
                        db.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Builds the paying company's data for the bank transfer. When the company or bridator registry
        /// record is missing, an empty record is returned with null CUC and SIA.
        /// </summary>
        internal Transazioni GetDatiDebitore(int idazienda)
        {
            Transazioni recordritorno = new Transazioni();
            //carico i dati dell'anagrafica azienda dalla tabella aziende
            anagrafica anagraficaazienda;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // Joins companies to registry records on IdAnagrafica and keeps the first registry
                // record of the requested company, or null if none matches.
                anagraficaazienda = db.aziende.Join(db.anagrafica,
                                                        aziende => aziende.IdAnagrafica,
                                                        anagrafica => anagrafica.Id,
                                                        (aziende, anagrafica) => new { aziende, anagrafica })
                                                         .Where(h => h.aziende.Id == idazienda)
                                                         .Select(h => h.anagrafica).FirstOrDefault();
                if (anagraficaazienda != null)
                {
                    recordritorno.Descrizione = anagraficaazienda.RagionprineVane;
                    // The address is built as type description, street and house number joined by
                    // spaces. When the type is null, the string starts straight with the street.
                    if (anagraficaazienda.TipologiaIndirizzoLegale != null)
                        recordritorno.IndirizzoBeneficiario = GestoreTabelle.GetDescrizione(anagraficaazienda.TipologiaIndirizzoLegale.Value) + " ";
                    recordritorno.IndirizzoBeneficiario = recordritorno.IndirizzoBeneficiario + anagraficaazienda.IndirizzoLegale;
                    if (anagraficaazienda.NumeroCivicoLegale != null)
                        recordritorno.IndirizzoBeneficiario = recordritorno.IndirizzoBeneficiario + " " + anagraficaazienda.NumeroCivicoLegale;
                    if (anagraficaazienda.ComuneLegale != null)
                    {
                        Comuni comunelegale = RicercaComuneProvider.GetComune(anagraficaazienda.ComuneLegale);
                        if (comunelegale != null)
                        {
                            recordritorno.CittaBeneficiario = comunelegale.Descrizione;
                            recordritorno.CapBeneficiario = comunelegale.Cap.ToString();
                            // First throws if the municipality's province id is not in the
                            // province list.
                            recordritorno.ProvinciaBeneficiario = RicercaComuneProvider.GetProvince().First(x => x.Id == comunelegale.IdProvincia).CodiceAuto;
                        }
                        // The country is set to "IT" whenever a legal municipality id is present,
                        // even if the lookup above found no municipality.
                        recordritorno.StatoBeneficiario = "IT";
                    }
                }
                recordritorno.CodiceCUC = anagraficaazienda?.CodiceCuc;
                recordritorno.CodiceSia = anagraficaazienda?.CodiceSia;

            }
            return recordritorno;
        }
    }

}
