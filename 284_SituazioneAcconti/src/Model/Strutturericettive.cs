/*
 * Describes one receptive structure. SituazioneAccontiVVM fills its filter list from
 * SituazioneAccontiProvider.CaricaStrutture, picks the first entry at start, and sends that
 * entry's Descrizione to every report as the Struttura parameter. Every setter stores the value
 * and then raises OnPropertyChanged, inherited from ZENRELORModel, so controls bound to any
 * property refresh after a change.
 */
using Libreria;

namespace SituazioneAcconti.Model
{
    public class Strutturericettive : ZENRELORModel
    {

        int id;
        public int Id
        {
            get { return id; }
            // The name passed to OnPropertyChanged is a string literal, so renaming a property
            // without changing its string stops its change notices from reaching bindings.
            set { id = value; OnPropertyChanged("Id"); }
        }
       
        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione") ; }
        }

        string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); }
        }
         
        string categoria;
        public string Categoria
        {
            get { return categoria; }
            set { categoria = value; OnPropertyChanged("Categoria"); }
        }
         
        /// <summary>
        /// Nullable short, unlike CodiceAzienda and CodiceAttivita below, which are non-nullable
        /// and read as 0 when never set.
        /// </summary>
        short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }
        
        int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }
        
        string comunesede;
        public string ComuneSede
        {
            get { return comunesede; }
            set { comunesede = value; OnPropertyChanged("ComuneSede"); }
        }
        
        int codiceazienda;
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
        }
        
        int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); }
        }
        
        string provinciasede;
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); }
        }
        
        string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); }
        }





    }
}
