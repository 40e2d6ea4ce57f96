/*
 * Holds one employee row of SR41 data under an authorization (IdAutorizzazioniCig). It carries the
 * tax code, Qualifica, DataAssunzione and DataLicenziamento, CodiceSindacato, StatoCivile and
 * TitolarePensione, the IBAN, six numbered pairs of AccreditoSettimana and OreSettimana, pay and
 * ANF figures, deduction fields, and a period with Dipendente, a date range and Ore. Each property
 * writes its private field and then calls OnPropertyChanged with its own name; no property is
 * derived from or checked against another. Apart from Id, IdAutorizzazioniCig, DataInizio,
 * DataFine and Ore, every field can hold null, so a row can stay partly filled.
 */
using Libreria;
using System;

#nullable disable

namespace AutorizzazioniCIG.Model
{
    public class Autorizzazionicigsr41 : ZENRELORModel
    {
        /// <summary>
        /// id and idautorizzazionicig are the only non-nullable ints, so a row whose link was never
        /// set reads IdAutorizzazioniCig as 0.
        /// </summary>
        private int id;
        private int idautorizzazionicig;
        private string codicefiscale;
        private string qualifica;
        private DateTime? dataassunzione;
        private DateTime? datalicenziamento;
        /// <summary>
        /// CodiceSindacato and StatoCivile are int?, so leading zeros are not kept: a code typed as
        /// 0042 stores as 42.
        /// </summary>
        private int? codicesindacato;
        private int? statocivile;
        private bool? titolarepensione;
        /// <summary>
        /// The setter stores IBAN text as given, without trimming, removing spaces or changing
        /// case.
        /// </summary>
        private string iban;
        /// <summary>
        /// The weeks are six separate field pairs with no array or index, so code that walks them
        /// must name each one. Nothing ties a flag to its hours, so a true AccreditoSettimana1 with
        /// a null OreSettimana1 is accepted.
        /// </summary>
        private bool? accreditosettimana1;
        /// <summary>
        /// Each weekly hours value is decimal?, so OreSettimana1 + ... + OreSettimana6 is null as
        /// soon as one week is null. Summing with ?? 0 turns weeks of 40, 40, null, 20, null and
        /// null into 40 + 40 + 0 + 20 + 0 + 0 = 100.
        /// </summary>
        private decimal? oresettimana1;
        private bool? accreditosettimana2;
        private decimal? oresettimana2;
        private bool? accreditosettimana3;
        private decimal? oresettimana3;
        private bool? accreditosettimana4;
        private decimal? oresettimana4;
        private bool? accreditosettimana5;
        private decimal? oresettimana5;
        private bool? accreditosettimana6;
        private decimal? oresettimana6;
        /// <summary>
        /// RetribuzioneOraria and RetribuzioneMensile are stored separately; neither is derived
        /// from the other or from the weekly hours.
        /// </summary>
        private decimal? retribuzioneoraria;
        private decimal? retribuzionemensile;
        /// <summary>
        /// ImportoANF and TrattenutaPensionati are decimal? here but int? on AppoggioEventi and
        /// Autorizzazionecigdettaglio, so moving a value there needs an explicit cast that drops
        /// the fraction: 15.60 becomes 15.
        /// </summary>
        private decimal? importoanf;
        private decimal? trattenutapensionati;
        /// <summary>
        /// LSU and DetrazioniFiscali are single bool? flags, while Autorizzazionecigdettaglio has
        /// separate swDetrazioneLavoroDipendente and swDetrazioneCarichiFamiliari, and nothing here
        /// maps one onto the other.
        /// </summary>
        private bool? lsu;
        private bool? detrazionifiscali;
        private string codiceorario;
        private int? giornidetrazioni;
        /// <summary>
        /// Tipo is int? here while Tipo is a string on Autorizzazionicig and
        /// Autorizzazionecigdettaglio, so copying between them needs a conversion.
        /// </summary>
        private int? tipo;
        /// <summary>
        /// Anno and Mese are int? here but int on Autorizzazionecigdettaglio. Reading .Value on a
        /// null Anno throws InvalidOperationException, so a copy has to use ?? or check HasValue
        /// first.
        /// </summary>
        private int? anno;
        private int? mese;
        private string dipendente;
        /// <summary>
        /// DataInizio, DataFine and Ore are non-nullable, unlike the rest of the row. An unset
        /// range therefore reads as DateTime.MinValue to DateTime.MinValue with 0 hours, and no
        /// check keeps DataInizio before DataFine.
        /// </summary>
        private DateTime datainizio;
        private DateTime datafine;
        /// <summary>
        /// Ore is a single total with no link to the six weekly values, so setting OreSettimana1 to
        /// 8 leaves Ore unchanged.
        /// </summary>
        private decimal ore;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAutorizzazioniCig 
        {
            get => idautorizzazionicig;
            set
            {
                idautorizzazionicig = value;
                OnPropertyChanged("IdAutorizzazioniCig");
            }
        }

        [LunghezzaMax(16)]
        public string CodiceFiscale 
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        [LunghezzaMax(1)]
        public string Qualifica 
        {
            get => qualifica;
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }

        /// <summary>
        /// Both dates are optional and unchecked against each other, so a DataLicenziamento earlier
        /// than DataAssunzione is stored as given.
        /// </summary>
        public DateTime? DataAssunzione 
        {
            get => dataassunzione;
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        public DateTime? DataLicenziamento 
        {
            get => datalicenziamento;
            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }


        [CifreIntere(4)]
        public int? CodiceSindacato 
        {
            get => codicesindacato;
            set
            {
                codicesindacato = value;
                OnPropertyChanged("CodiceSindacato");
            }
        }

        [CifreIntere(1)]
        public int? StatoCivile 
        {
            get => statocivile;
            set
            {
                statocivile = value;
                OnPropertyChanged("StatoCivile");
            }
        }

        public bool? TitolarePensione 
        {
            get => titolarepensione;
            set
            {
                titolarepensione = value;
                OnPropertyChanged("TitolarePensione");
            }
        }

        [LunghezzaMax(27)]
        public string IBAN 
        {
            get => iban;
            set
            {
                iban = value;
                OnPropertyChanged("IBAN");
            }
        }

        public bool? AccreditoSettimana1 
        {
            get => accreditosettimana1;
            set
            {
                accreditosettimana1 = value;
                OnPropertyChanged("AccreditoSettimana1");
            }
        }


        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana1 
        {
            get => oresettimana1;
            set
            {
                oresettimana1 = value;
                OnPropertyChanged("OreSettimana1");
            }
        }

        public bool? AccreditoSettimana2 
        {
            get => accreditosettimana2;
            set
            {
                accreditosettimana2 = value;
                OnPropertyChanged("AccreditoSettimana2");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana2 
        {
            get => oresettimana2;
            set
            {
                oresettimana2 = value;
                OnPropertyChanged("OreSettimana2");
            }
        }
        public bool? AccreditoSettimana3 
        {
            get => accreditosettimana3;
            set
            {
                accreditosettimana3 = value;
                OnPropertyChanged("AccreditoSettimana3");
            }
        }


        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana3 
        {
            get => oresettimana3;
            set
            {
                oresettimana3 = value;
                OnPropertyChanged("OreSettimana3");
            }
        }

        public bool? AccreditoSettimana4 
        {
            get => accreditosettimana4;
            set
            {
                accreditosettimana4 = value;
                OnPropertyChanged("AccreditoSettimana4");
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana4 
        {
            get => oresettimana4;
            set
            {
                oresettimana4 = value;
                OnPropertyChanged("OreSettimana4");
            }
        }

        public bool? AccreditoSettimana5 
        {
            get => accreditosettimana5;
            set
            {
                accreditosettimana5 = value;
                OnPropertyChanged("AccreditoSettimana5");
            }
        }


        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana5 
        {
            get => oresettimana5;
            set
            {
                oresettimana5 = value;
                OnPropertyChanged("OreSettimana5");
            }
        }


        public bool? AccreditoSettimana6 
        {
            get => accreditosettimana6;
            set
            {
                accreditosettimana6 = value;
                OnPropertyChanged("AccreditoSettimana6");
            }
        }


        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OreSettimana6 
        {
            get => oresettimana6;
            set
            {
                oresettimana6 = value;
                OnPropertyChanged("OreSettimana6");
            }
        }


        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneOraria 
        {
            get => retribuzioneoraria;
            set
            {
                retribuzioneoraria = value;
                OnPropertyChanged("RetribuzioneOraria");
            }
        }


        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneMensile 
        {
            get => retribuzionemensile;
            set
            {
                retribuzionemensile = value;
                OnPropertyChanged("RetribuzioneMensile");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoANF 
        {
            get => importoanf;
            set
            {
                importoanf = value;
                OnPropertyChanged("ImportoANF");
            }
        }


        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? TrattenutaPensionati 
        {
            get => trattenutapensionati;
            set
            {
                trattenutapensionati = value;
                OnPropertyChanged("TrattenutaPensionati");
            }
        }

        public bool? LSU 
        {
            get => lsu;
            set
            {
                lsu = value;
                OnPropertyChanged("LSU");
            }
        }

        public bool? DetrazioniFiscali 
        {
            get => detrazionifiscali;
            set
            {
                detrazionifiscali = value;
                OnPropertyChanged("DetrazioniFiscali");
            }
        }

        public string CodiceOrario 
        {
            get => codiceorario;
            set
            {
                codiceorario = value;
                OnPropertyChanged("CodiceOrario");
            }
        }

        /// <summary>
        /// GiorniDetrazioni is int? with no attribute, so null and 0 are distinct states, and code
        /// that means no days has to pick one of them consistently.
        /// </summary>
        public int? GiorniDetrazioni 
        {
            get => giornidetrazioni;
            set
            {
                giornidetrazioni = value;
                OnPropertyChanged("GiorniDetrazioni");
            }
        }

        public int? Tipo 
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public int? Anno 
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        public int? Mese 
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        public string Dipendente 
        {
            get => dipendente;
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }

        public DateTime DataInizio 
        {
            get => datainizio;
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime DataFine 
        {
            get => datafine;
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        public decimal Ore 
        {
            get => ore;
            set
            {
                ore = value;
                OnPropertyChanged("Ore");
            }
        }
    }
}
