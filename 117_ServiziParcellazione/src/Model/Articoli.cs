/*
 * Holds a bindable copy of the service columns of an article. Each setter stores the value and
 * then raises OnPropertyChanged with the property name, so bound controls refresh. The attributes
 * attach limits to single properties: for example, 18 characters for Codice, or 7 integer and 6
 * decimal digits for PrezzoVendita.
 */
using Libreria;
using System.Windows.Media.Media3D;

namespace ServiziParcellazione.Model
{
    public class Articoli : ZENRELORModel
    {
        int id;
        /// <summary>
        /// Id 0 marks a service that is not yet saved. The view model then disables delete, and the
        /// provider inserts instead of updating.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        short idaziende;
        public short IdAziende { get { return idaziende; } set { idaziende = value; OnPropertyChanged("IdAziende"); } }

        string codice;
        [LunghezzaMax(18)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        int idunitamisura;
        /// <summary>
        /// 0 means no unit is chosen. NuovoServizio presets the "PZ" unit, and the provider maps a
        /// null database unit to 0.
        /// </summary>
        public int IdUnitaMisura { get { return idunitamisura; } set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); } }

        string codiceiva;
        [LunghezzaMax(10)]
        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }

        string descrizioneaggiuntiva;
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva { get { return descrizioneaggiuntiva; } set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); } }

        decimal? prezzovendita;
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoVendita { get { return prezzovendita; } set { prezzovendita = value; OnPropertyChanged("PrezzoVendita"); } }

        string tiposervizioparcellazione;
        /// <summary>
        /// The view model offers the codes O, S and A here. A non-null value is what makes
        /// GetServizi list the article as a service.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoServizioParcellazione { get { return tiposervizioparcellazione; } set { tiposervizioparcellazione = value; OnPropertyChanged("TipoServizioParcellazione"); } }

        public Articoli() { }
    }
}
