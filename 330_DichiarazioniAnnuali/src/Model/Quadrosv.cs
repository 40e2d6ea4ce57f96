/*
 * Bindable record keyed by Id, IdAzienda and Anno, with a reference month and year, decimal
 * amounts, nullable flags, a tax code, a payment date and Covid suspension fields.
 * NoteSospensioneCovid is its only computed member. On every read it rebuilds a list of Tabelle
 * from Anno and MeseRiferimento, either from rows fetched through GestoreTabelle or from one entry
 * built inline. Anno and MeseRiferimento must therefore be set before the list is read. Their
 * setters announce only their own names, so a list already bound is not refreshed when they
 * change.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations.Schema;
using System.Linq;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Data for one tax payment row of the declaration. Every settable property raises
    /// OnPropertyChanged with bridator own name, so bindings update on each assignment.
    /// </summary>
    public class Quadrosv : ZENRELORModel
    {
        /// <summary>
        /// This field is scratch space for the getter below: it is overwritten at the start of
        /// every read, and no setter exists to store a value in it.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle>? notesospensionecovid;

        /// <summary>
        /// The result depends only on anno and meseriferimento at the moment of the read. Any Anno
        /// value without a case, such as 2023 or 2025, leaves the field null.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle>? NoteSospensioneCovid
        {
            get
            {
                notesospensionecovid = null;
                switch (anno)
                {

                    case 2020:
                        // Table 152 is fetched first, and the month tests below then either
                        // discard it or narrow it.
                        notesospensionecovid = GestoreTabelle.GetTabelle(152);
                        // The negated test is true for months 1, 6, 7 and 8, and the trailing
                        // check adds 9, so those five months set null. None of the else-if
                        // branches below matches them, so the getter returns null for them.
                        if (!(meseriferimento != 1 && meseriferimento != 6 && meseriferimento != 7 && meseriferimento != 8) || meseriferimento == 9) notesospensionecovid = null;
                        // Each month from 2 to 5 and from 10 to 12 keeps only bridator own subset of
                        // codes. Codes are strings, so orderby sorts them as text: "11" comes
                        // before "5". Any other month value outside 1–12 keeps the whole table.
                        if (meseriferimento == 2)
                        {
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "5" || x.Codice == "11" || x.Codice == "12" orderby x.Codice select x);
                        }
                        else if (meseriferimento == 3)
                        {
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "5" || x.Codice == "6" || x.Codice == "11" || x.Codice == "12" orderby x.Codice select x);
                        }
                        else if (meseriferimento == 4)
                        {
                            // Months 4 and 5 use the same filter. When codes "6" and "12" are both
                            // present, the text ordering returns "12" before "6".
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "6" || x.Codice == "12" orderby x.Codice select x);
                        }
                        else if (meseriferimento == 5)
                        {
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "6" || x.Codice == "12" orderby x.Codice select x);
                        }
                        else if (meseriferimento == 10)
                        {
                            // Months 10 and 12 keep a single code each, so they need no orderby.
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "7" select x);
                        }
                        else if (meseriferimento == 11)
                        {
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "7" || x.Codice == "8" orderby x.Codice select x);
                        }
                        else if (meseriferimento == 12)
                        {
                            notesospensionecovid = new System.Collections.ObjectModel.ObservableCollection<Tabelle>(from x in notesospensionecovid where x.Codice == "8" select x);
                        }
                        break;

                    // Years 2021 and 2022 both return table 158 whole, with no filtering by month.
                    case 2021:
                        notesospensionecovid = GestoreTabelle.GetTabelle(158);
                        break;

                    case 2022:
                        notesospensionecovid = GestoreTabelle.GetTabelle(158);
                        break;

                    case 2024:
                        // For 2024 a fresh one-element collection with Codice "20" is built on
                        // every read instead of being fetched, so two reads never give the same
                        // instance. The month is ignored.
                        notesospensionecovid = new ObservableCollection<Tabelle>()
                        {
                            new Tabelle()
                            {
                                Codice="20",
                                Descrizione="Se il sostituto di imposta si è avvalso di una o più disposizione di sospensione dei versamenti, emanate a seguito dell’emergenza sanitaria da COVID-19, e ha già indicato le somme versate nei modelli 770 relativi ad anni di imposta precedenti, utilizzando nel punto 15 i codici 5, 6, 7, 8, 11, 12, 14 e 15. In tal caso, devono essere compilati esclusivamente il punto 7 (indicando le rate versate nel 2024 in forma aggregata, senza alcuna distinzione relativa alle diverse tipologie di sospensione), il punto 11 e il punto 16 (indicando il totale dell’importo dei versamenti sospesi alla data del 1° gennaio 2025)."
                            }
                        };
                        break;
                }

                // Null comes back for years without a case and for 2020 in months 1 and 6 to 9, so
                // a bound view receives null in those cases.
                return notesospensionecovid;

            }
        }


        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private short idazienda;

        public short IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        private int anno;

        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        private int? idestinto;

        public int? IdEstinto
        {
            get { return idestinto; }
            set { idestinto = value; OnPropertyChanged("IdEstinto"); }
        }

        private short meseriferimento;

        public short MeseRiferimento
        {
            get { return meseriferimento; }
            set { meseriferimento = value; OnPropertyChanged("MeseRiferimento"); }
        }

        private int annoriferimento;

        public int AnnoRiferimento
        {
            get { return annoriferimento; }
            set { annoriferimento = value; OnPropertyChanged("AnnoRiferimento"); }
        }

        private decimal? trattenuteeffettutate;
        /// <summary>
        /// The CifreIntere(7) and CifreDecimali(2) attributes on this amount and the five below
        /// only annotate the properties. The setters store any decimal without checking digits.
        /// ImportoSospensioneCovid carries neither attribute.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattenuteEffettutate
        {
            get { return trattenuteeffettutate; }
            set { trattenuteeffettutate = value; OnPropertyChanged("TrattenuteEffettutate"); }
        }

        private decimal? importiscomputo;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImportiScomputo
        {
            get { return importiscomputo; }
            set { importiscomputo = value; OnPropertyChanged("ImportiScomputo"); }
        }

        private decimal? versamentieccesso;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? VersamentiEccesso
        {
            get { return versamentieccesso; }
            set { versamentieccesso = value; OnPropertyChanged("VersamentiEccesso"); }
        }

        private decimal? creditiscomputo;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CreditiScomputo
        {
            get { return creditiscomputo; }
            set { creditiscomputo = value; OnPropertyChanged("CreditiScomputo"); }
        }


        private decimal? importoversato;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImportoVersato
        {
            get { return importoversato; }
            set { importoversato = value; OnPropertyChanged("ImportoVersato"); }
        }

        private decimal? interessi;
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? Interessi
        {
            get { return interessi; }
            set { interessi = value; OnPropertyChanged("Interessi"); }
        }

        private bool? swravvedimento;

        public bool? swRavvedimento
        {
            get { return swravvedimento; }
            set { swravvedimento = value; OnPropertyChanged("swRavvedimento"); }
        }

        private string? note;
        /// <summary>
        /// LunghezzaMax(8) is an annotation only, and the setter accepts null or a string of any
        /// length.
        /// </summary>
        [LunghezzaMax(8)]
        public string? Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }


        private string? codicetributo;
        /// <summary>
        /// Works the same way as Note, with the value 4.
        /// </summary>
        [LunghezzaMax(4)]
        public string? CodiceTributo
        {
            get { return codicetributo; }
            set { codicetributo = value; OnPropertyChanged("CodiceTributo"); }
        }


        private bool? swtesoreria;

        public bool? swTesoreria
        {
            get { return swtesoreria; }
            set { swtesoreria = value; OnPropertyChanged("swTesoreria"); }
        }

        private DateTime? dataversamento;

        public DateTime? DataVersamento
        {
            get { return dataversamento; }
            set { dataversamento = value; OnPropertyChanged("DataVersamento"); }
        }

        private int? progressivo;

        public int? Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; OnPropertyChanged("Progressivo"); }
        }

        private bool? swimportato;

        public bool? swImportato
        {
            get { return swimportato; }
            set { swimportato = value; OnPropertyChanged("swImportato"); }
        }

        /// <summary>
        /// This is a plain stored string. Nothing in this class checks it against the codes
        /// returned by NoteSospensioneCovid.
        /// </summary>
        private string? notasospensionecovid;

        public string? NotaSospensioneCovid
        {
            get { return notasospensionecovid; }
            set { notasospensionecovid = value; OnPropertyChanged("NotaSospensioneCovid"); }
        }

        private decimal? importosospensionecovid;

        public decimal? ImportoSospensioneCovid
        {
            get { return importosospensionecovid; }
            set { importosospensionecovid = value; OnPropertyChanged("ImportoSospensioneCovid"); }
        }

        private bool? swsospensionecovid;

        public bool? swSospensioneCovid
        {
            get { return swsospensionecovid; }
            set { swsospensionecovid = value; OnPropertyChanged("swSospensioneCovid"); }
        }
    }
}
