/*
 * Defines settings and lookup models. Studio holds a company's rates and codes, Articoli describes
 * a billable item with its price, VAT code and rate and a withholding flag, and Cliente is a bare
 * id, code and description. Studio and Articoli store values as given and raise change
 * notification through the inherited OnPropertyChanged; no class here validates or computes
 * anything. Nothing links these classes to the fee-note models by reference; the only tie is
 * same-named fields such as CodiceIva and TipoServizioParcellazione.
 */
using Libreria;
using System;

namespace CalcoloParcellazione.Model
{
    /// <summary>
    /// Studio holds the practice's tax settings; every setter raises change notification through
    /// ZENRELORModel so bound views refresh.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        private int id;
        private string descrizione;
        /// <summary>
        /// Both this field and codiceazienda are shorts, but they are separate values with separate
        /// properties.
        /// </summary>
        private short idazienda;
        private int idanagrafica;
        private short codiceazienda;
        /// <summary>
        /// The rates are nullable, so an unset rate stays distinct from a rate of zero.
        /// </summary>
        private System.Nullable<decimal> alqspesestudio;
        private System.Nullable<decimal> ritenutaacconto;
        private System.Nullable<decimal> baseimponibile;
        private Nullable<decimal> contributocassaprevidenza;
        /// <summary>
        /// A free string with no length attribute, unlike the codes in Articoli.
        /// </summary>
        private string codicetributo;


        public int Id {
            get { return this.id; }
            set {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public string Descrizione {
            get { return this.descrizione; }
            set {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        public short IdAzienda {
            get { return this.idazienda; }
            set {
                this.idazienda = value;
                this.OnPropertyChanged("IdAzienda");
            }
        }

        public int IdAnagrafica {
            get { return this.idanagrafica; }
            set {
                this.idanagrafica = value;
                this.OnPropertyChanged("IdAnagrafica");
            }
        }

        public short CodiceAzienda {
            get { return this.codiceazienda; }
            set {
                this.codiceazienda = value;
                this.OnPropertyChanged("CodiceAzienda");
            }
        }

        public Nullable<decimal> AlqSpeseStudio {
            get { return this.alqspesestudio; }
            set {
                this.alqspesestudio = value;
                this.OnPropertyChanged("AlqSpeseStudio");
            }
        }

        public Nullable<decimal> RitenutaAcconto {
            get { return this.ritenutaacconto; }
            set {
                this.ritenutaacconto = value;
                this.OnPropertyChanged("RitenutaAcconto");
            }
        }

        /// <summary>
        /// Unlike bridator neighbours, this setter raises no change notification, so a bound view will
        /// not refresh when only BaseImponibile changes.
        /// </summary>
        public Nullable<decimal> BaseImponibile {
            get { return this.baseimponibile; }
            set {
                this.baseimponibile = value;
            }
        }

        public Nullable<decimal> ContributoCassaPrevidenza {
            get { return this.contributocassaprevidenza; }
            set {
                this.contributocassaprevidenza = value;
                this.OnPropertyChanged("ContributoCassaPrevidenza");
            }
        }

        public string CodiceTributo {
            get { return this.codicetributo; }
            set {
                this.codicetributo = value;
                this.OnPropertyChanged("CodiceTributo");
            }
        }
    }

    /// <summary>
    /// Service item with bridator selling price and VAT data; the LunghezzaMax and Cifre attributes
    /// carry the length and digit limits checked by the shared model layer.
    /// </summary>
    public class Articoli : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// A short, matching the IdAzienda fields of the other models.
        /// </summary>
        private short idaziende;
        private string codice;
        private string descrizione;
        private int idunitamisura;
        private string codiceiva;
        private string descrizioneaggiuntiva;
        private Nullable<decimal> prezzovendita;
        private string tiposervizioparcellazione;
        private System.Nullable<decimal> aliquotaiva;
        private System.Nullable<bool> swcalcoloritenuta;


        public int Id {
            get { return this.id; }
            set {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public short IdAziende {
            get { return this.idaziende; }
            set {
                this.idaziende = value;
                this.OnPropertyChanged("IdAziende");
            }
        }

        /// <summary>
        /// Codice is limited to 18 characters and Descrizione to 50; DescrizioneAggiuntiva allows
        /// up to 999 characters for longer text.
        /// </summary>
        [LunghezzaMax(18)]
        public string Codice {
            get { return this.codice; }
            set {
                this.codice = value;
                this.OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione {
            get { return this.descrizione; }
            set {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        public int IdUnitaMisura {
            get { return this.idunitamisura; }
            set {
                this.idunitamisura = value;
                this.OnPropertyChanged("IdUnitaMisura");
            }
        }

        [LunghezzaMax(10)]
        public string CodiceIva {
            get { return this.codiceiva; }
            set {
                this.codiceiva = value;
                this.OnPropertyChanged("CodiceIva");
            }
        }

        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva {
            get { return this.descrizioneaggiuntiva; }
            set {
                this.descrizioneaggiuntiva = value;
                this.OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }

        /// <summary>
        /// Declares 7 integer and 6 decimal digits, finer than the 2 decimal digits declared for
        /// Movimentiparcellazione.Valore, so a unit price can carry more decimals than a line's
        /// value.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public Nullable<decimal> PrezzoVendita {
            get { return this.prezzovendita; }
            set {
                this.prezzovendita = value;
                this.OnPropertyChanged("PrezzoVendita");
            }
        }

        /// <summary>
        /// One character here, while the same-named field in Movimentiparcellazione has no length
        /// attribute.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoServizioParcellazione {
            get { return this.tiposervizioparcellazione; }
            set {
                this.tiposervizioparcellazione = value;
                this.OnPropertyChanged("TipoServizioParcellazione");
            }
        }

        /// <summary>
        /// Unlike PrezzoVendita, it has no digit-limit attributes.
        /// </summary>
        public System.Nullable<decimal> AliquotaIva {
            get { return this.aliquotaiva; }
            set {
                this.aliquotaiva = value;
                this.OnPropertyChanged("AliquotaIva");
            }
        }

        /// <summary>
        /// A nullable bool, so a bound control has three states: true, false and not set.
        /// </summary>
        public Nullable<bool> swCalcoloRitenuta {
            get { return this.swcalcoloritenuta; }
            set {
                this.swcalcoloritenuta = value;
                this.OnPropertyChanged("swCalcoloRitenuta");
            }
        }
    }

    /// <summary>
    /// Uses plain auto-properties without notification, so editing an instance does not refresh
    /// bound views.
    /// </summary>
    public class Cliente
    {

        public int Id { get; set; }
        /// <summary>
        /// A short, like the IdCliente fields of the fee-note models.
        /// </summary>
        public short Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
