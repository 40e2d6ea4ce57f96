/*
 * Holds one payslip row of work data for a municipality code: days, hours, pay and an optional
 * IdAziendeEntiReferenteUnico with its ReferenteUnico text. DescrizioneComune is computed on every
 * read by searching the shared RicercaComuneProvider.ListaComuni for an entry whose
 * CodiceCatastale equals the stored code.
 */
using System.Linq;
using Libreria;
using GestioneAnagrafica.Model;

namespace CalcoloCedolini.Model
{
    public class Cedolinidmag : ZENRELORModel
    {
        private int id;
        private int idcedolini;
        private string comune;
        private decimal giornilavorati;
        private decimal? orelavorate;
        private decimal? retribuzione;
        private int? idaziendeentireferenteunico;
        public string referenteunico;                

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }

        /// <summary>
        /// LunghezzaMax(4) is the only limit declared on the code; the match in DescrizioneComune
        /// is an exact, case-sensitive string comparison.
        /// </summary>
        [LunghezzaMax(4)]        
        public string Comune
        {
            get { return comune; }

            set
            {
                comune = value;
                OnPropertyChanged("Comune");
            }
        }

        /// <summary>
        /// Nothing is cached: each read runs FirstOrDefault over the list, so the first entry with
        /// a matching code wins, and an unknown code returns an empty string rather than null.
        /// </summary>
        public string DescrizioneComune
        {
            get
            {
                var c = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == comune);

                if (c != null)
                    return c.Descrizione;

                return string.Empty;
            }
        }

        /// <summary>
        /// GiorniLavorati is a non-nullable decimal and reads 0 until set, unlike the nullable
        /// hours and pay that follow.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal GiorniLavorati
        {
            get { return giornilavorati; }

            set
            {
                giornilavorati = value;
                OnPropertyChanged("GiorniLavorati");
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorate
        {
            get { return orelavorate; }

            set
            {
                orelavorate = value;
                OnPropertyChanged("OreLavorate");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Retribuzione
        {
            get { return retribuzione; }

            set
            {
                retribuzione = value;
                OnPropertyChanged("Retribuzione");
            }
        }

        public int? IdAziendeEntiReferenteUnico
        {
            get { return idaziendeentireferenteunico; }

            set
            {
                idaziendeentireferenteunico = value;
                OnPropertyChanged("IdAziendeEntiReferenteUnico");
            }
        }

        public string ReferenteUnico
        {
            get { return referenteunico; }

            set
            {
                referenteunico = value;
                OnPropertyChanged("ReferenteUnico");
            }
        }
    }
}
