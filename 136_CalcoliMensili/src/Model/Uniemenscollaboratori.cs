/*
 * Holds one monthly row for a person identified by CodiceFiscale under IdAzienda, with Anno, Mese,
 * a DataDal to DataAl period, rate, activity codes and Imponibile. Every property except Cap wraps
 * a private field, and its setter stores the value and then raises OnPropertyChanged with the
 * property name. No setter validates the value, enforces the attached attributes or compares the
 * two dates.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemenscollaboratori : ZENRELORModel
    {
        private int id;
        private short idazienda;
        private short anno;
        private byte mese;
        private string? codicefiscale;
        private string? codicecomune;
        private short? aliquota;
        private DateTime? datadal;
        private DateTime? dataal;
        private string? tiporapporto;
        private string? codiceattivita;
        private decimal? imponibile;
        private string? altraassicurazione;
        private string? codcalamita;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdAzienda is a short, unlike the int IdAziendeEnti in Autorizzazionicig, so company keys
        /// above 32767 cannot be stored here.
        /// </summary>
        public short IdAzienda {
            get => idazienda;
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        [CifreIntere(4)]
        public short Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        [CifreIntere(2)]
        public byte Mese
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        [LunghezzaMax(16)]
        public string? CodiceFiscale
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        [LunghezzaMax(4)]
        public string? CodiceComune
        {
            get => codicecomune;
            set
            {
                codicecomune = value;
                OnPropertyChanged("CodiceComune");
            }
        }

        /// <summary>
        /// Aliquota is a nullable short, so only whole numbers fit; any fractional rate would have
        /// to be scaled before it is stored.
        /// </summary>
        [CifreIntere(4)]
        public short? Aliquota
        {
            get => aliquota;
            set
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }

        /// <summary>
        /// DataDal and DataAl are set independently, and nothing here rejects a DataAl earlier than
        /// DataDal or a period outside Anno and Mese.
        /// </summary>
        public DateTime? DataDal
        {
            get => datadal;
            set
            {
                datadal = value;
                OnPropertyChanged("DataDal");
            }
        }

        public DateTime? DataAl
        {
            get => dataal;
            set
            {
                dataal = value;
                OnPropertyChanged("DataAl");
            }
        }

        [LunghezzaMax(2)]
        public string? TipoRapporto
        {
            get => tiporapporto;
            set
            {
                tiporapporto = value;
                OnPropertyChanged("TipoRapporto");
            }
        }

        [LunghezzaMax(2)]
        public string? CodiceAttivita
        {
            get => codiceattivita;
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        /// <summary>
        /// Nullable, so null marks a missing amount, distinct from an Imponibile of 0.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Imponibile
        {
            get => imponibile;
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        [LunghezzaMax(3)]
        public string? AltraAssicurazione
        {
            get => altraassicurazione;
            set
            {
                altraassicurazione = value;
                OnPropertyChanged("AltraAssicurazione");
            }
        }

        [LunghezzaMax(3)]
        public string? CodCalamita
        {
            get => codcalamita;
            set
            {
                codcalamita = value;
                OnPropertyChanged("CodCalamita");
            }
        }

        /// <summary>
        /// Cap is an auto-property, so setting it raises no PropertyChanged, unlike every other
        /// property in this class; bound views will not refresh when only Cap changes.
        /// </summary>
        public string? Cap { get; set; }
    }
}
