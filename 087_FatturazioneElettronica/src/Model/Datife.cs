/*
 * Model classes for one electronic-invoice record and what hangs under it, all deriving from
 * ZENRELORModel. Each property setter stores the value in its private field and then passes the
 * property's own name to the inherited OnPropertyChanged. Datife is the root. ListaDocumenti holds
 * Datifedocumenti, and each of those holds Datiferighimovimenti in ListaRighi. ListaAllegati holds
 * Datifeallegati and is rebuilt from the '|'-separated Allegati string. The children carry integer
 * parent keys (IdDatiFE, IdDatiFeDocumenti), but nothing here keeps those keys in step with
 * Datife.Id or with collection membership. The Allegati setter is the only member with logic
 * beyond store-and-notify.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace FatturazioneElettronica.Model
{
    /// <summary>
    /// Root of the tree. Its two collections start as null and stay null until something assigns
    /// them, so readers must null-check ListaDocumenti and ListaAllegati. For ListaAllegati,
    /// assigning a non-null Allegati string also creates the collection.
    /// </summary>
    public class Datife : ZENRELORModel
    {
        private int id;
        private string riferimentoamministrativo;
        private decimal? importobollo;
        private bool? swart73;
        private int? riferimentosal;
        private DateTime? datafatturaprincipale;
        private string numerofatturaprincipale;
        private string descrizionedocumento;
        private string allegati;
        private string codiceautofattura;
        /// <summary>
        /// Backing fields for the two child collections. The ListaAllegati one is also replaced by
        /// the Allegati setter, not only by its own property.
        /// </summary>
        private ObservableCollection<Datifedocumenti> listadocumenti;
        private ObservableCollection<Datifeallegati> listaallegati;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        [LunghezzaMax(20)]
        public string RiferimentoAmministrativo
        {
            get => riferimentoamministrativo;
            set
            {
                riferimentoamministrativo = value;
                OnPropertyChanged(nameof(RiferimentoAmministrativo));
            }
        }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? ImportoBollo
        {
            get => importobollo;
            set
            {
                importobollo = value;
                OnPropertyChanged(nameof(ImportoBollo));
            }
        }

        /// <summary>
        /// A nullable bool with three states: true, false and unset. Callers that need a plain
        /// yes/no must decide what null means.
        /// </summary>
        public bool? swArt73
        {
            get => swart73;
            set
            {
                swart73 = value;
                OnPropertyChanged(nameof(swArt73));
            }
        }
        [CifreIntere(3)]
        public int? RiferimentoSal
        {
            get => riferimentosal;
            set
            {
                riferimentosal = value;
                OnPropertyChanged(nameof(RiferimentoSal));
            }
        }

        public DateTime? DataFatturaPrincipale
        {
            get => datafatturaprincipale;
            set
            {
                datafatturaprincipale = value;
                OnPropertyChanged(nameof(DataFatturaPrincipale));
            }
        }

        [LunghezzaMax(20)]
        public string NumeroFatturaPrincipale
        {
            get => numerofatturaprincipale;
            set
            {
                numerofatturaprincipale = value;
                OnPropertyChanged(nameof(NumeroFatturaPrincipale));
            }
        }

        [LunghezzaMax(200)]
        public string DescrizioneDocumento
        {
            get => descrizionedocumento;
            set
            {
                descrizionedocumento = value;
                OnPropertyChanged(nameof(DescrizioneDocumento));
            }
        }
        /// <summary>
        /// Setting this property keeps the raw string and, when it is not null, derives
        /// ListaAllegati from it. The link works in one direction only: assigning ListaAllegati or
        /// editing its entries never rewrites Allegati. Assigning null stores null here but leaves
        /// the previous ListaAllegati in place.
        /// </summary>
        public string Allegati
        {
            get => allegati;
            set
            {
                allegati = value;

                // Se valorizzato, popola la Lista degli Allegati
                if (value != null)
                {
                    // Splits on '|' with no trimming and no removal of empty parts. For example,
                    // "a.pdf|b.xml" gives two entries, "a.pdf" and "b.xml". A value with no '|'
                    // gives one entry holding the whole string.
                    string[] v = value.Split('|');
                    // A fresh collection is assigned through the property, so its change
                    // notification fires while the collection is still empty. The entries are
                    // added afterwards. Anyone holding the old collection keeps the stale list.
                    ListaAllegati = new ObservableCollection<Datifeallegati>();

                    for (int i = 0; i < v.Length; i++)
                        ListaAllegati.Add(new Datifeallegati { Allegato = v[i] });
                }
                // The Allegati notification is raised last, after ListaAllegati has been filled,
                // so a listener reacting to it sees the complete list.
                OnPropertyChanged(nameof(Allegati));
            }
        }
        [LunghezzaMax(4)]
        public string CodiceAutoFattura
        {
            get => codiceautofattura;
            set
            {
                codiceautofattura = value;
                OnPropertyChanged(nameof(CodiceAutoFattura));
            }
        }

        /// <summary>
        /// Replacing the whole collection raises a notification. Adding to or removing from the
        /// existing instance does not go through this setter.
        /// </summary>
        public ObservableCollection<Datifedocumenti> ListaDocumenti
        {
            get => listadocumenti;
            set
            {
                listadocumenti = value;
                OnPropertyChanged(nameof(ListaDocumenti));
            }
        }

        /// <summary>
        /// Normally filled by the Allegati setter, but it can also be assigned directly. Doing so
        /// leaves Allegati unchanged.
        /// </summary>
        public ObservableCollection<Datifeallegati> ListaAllegati
        {
            get => listaallegati;
            set
            {
                listaallegati = value;
                OnPropertyChanged(nameof(ListaAllegati));
            }
        }
    }

    /// <summary>
    /// One referenced document under a Datife, with its own list of linked rows in ListaRighi.
    /// </summary>
    public class Datifedocumenti : ZENRELORModel
    {
        private int id;
        private int iddatife;
        private string sezione;
        private string numerodocumento;
        private DateTime? datadocumento;
        private string codicecommessaconvenzione;
        private string codicecup;
        private string codicecig;
        private ObservableCollection<Datiferighimovimenti> listarighi;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// A plain int key. Putting a Datifedocumenti into a Datife's ListaDocumenti does not set
        /// it, so it must be filled separately to match that Datife's Id.
        /// </summary>
        public int IdDatiFE
        {
            get => iddatife;
            set
            {
                iddatife = value;
                OnPropertyChanged(nameof(IdDatiFE));
            }
        }

        [LunghezzaMax(2)]
        public string Sezione
        {
            get => sezione;
            set
            {
                sezione = value;
                OnPropertyChanged(nameof(Sezione));
            }
        }

        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get => numerodocumento;
            set
            {
                numerodocumento = value;
                OnPropertyChanged(nameof(NumeroDocumento));
            }
        }

        public DateTime? DataDocumento
        {
            get => datadocumento;
            set
            {
                datadocumento = value;
                OnPropertyChanged(nameof(DataDocumento));
            }
        }

        [LunghezzaMax(100)]
        public string CodiceCommessaConvenzione
        {
            get => codicecommessaconvenzione;
            set
            {
                codicecommessaconvenzione = value;
                OnPropertyChanged(nameof(CodiceCommessaConvenzione));
            }
        }

        [LunghezzaMax(15)]
        public string CodiceCUP
        {
            get => codicecup;
            set
            {
                codicecup = value;
                OnPropertyChanged(nameof(CodiceCUP));
            }
        }

        [LunghezzaMax(15)]
        public string CodiceCIG
        {
            get => codicecig;
            set
            {
                codicecig = value;
                OnPropertyChanged(nameof(CodiceCIG));
            }
        }

        /// <summary>
        /// Starts null like the other collections. Each Datiferighimovimenti in it carries its own
        /// IdDatiFeDocumenti, which is set independently of this list.
        /// </summary>
        public ObservableCollection<Datiferighimovimenti> ListaRighi
        {
            get => listarighi;
            set
            {
                listarighi = value;
                OnPropertyChanged(nameof(ListaRighi));
            }
        }
    }

    /// <summary>
    /// Links a document to bridator source rows; each source id is nullable because a row comes from one
    /// origin only.
    /// </summary>
    public class Datiferighimovimenti : ZENRELORModel
    {
        private int id;
        private int iddatifedocumenti;
        private int? idmovimentimagazzinoarticoli;
        private int? idcassadettaglio;
        private int? idmovimentiparcellazione;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Key of the owning Datifedocumenti. It is not derived from the ListaRighi that holds this
        /// row.
        /// </summary>
        public int IdDatiFeDocumenti
        {
            get => iddatifedocumenti;
            set
            {
                iddatifedocumenti = value;
                OnPropertyChanged(nameof(IdDatiFeDocumenti));
            }
        }

        public int? IdMovimentiMagazzinoArticoli
        {
            get => idmovimentimagazzinoarticoli;
            set
            {
                idmovimentimagazzinoarticoli = value;
                OnPropertyChanged(nameof(IdMovimentiMagazzinoArticoli));
            }
        }

        public int? IdCassaDettaglio
        {
            get => idcassadettaglio;
            set
            {
                idcassadettaglio = value;
                OnPropertyChanged(nameof(IdCassaDettaglio));
            }
        }

        public int? IdMovimentiParcellazione
        {
            get => idmovimentiparcellazione;
            set
            {
                idmovimentiparcellazione = value;
                OnPropertyChanged(nameof(IdMovimentiParcellazione));
            }
        }
    }

    /// <summary>
    /// Wraps one piece of the '|'-separated Allegati string. Editing Allegato here is not written
    /// back to Datife.Allegati.
    /// </summary>
    public class Datifeallegati : ZENRELORModel
    {
        private string allegato;

        public string Allegato
        {
            get => allegato;
            set
            {
                allegato = value;
                OnPropertyChanged(nameof(Allegato));
            }
        }
    }

}
