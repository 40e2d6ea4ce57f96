/*
 * Bindable wrapper around a list of ExportDocumento rows. Each row is a flat record that repeats
 * document data (type, date, number) beside one line's article, barcode, quantity, price, three
 * discounts, total and VAT code. Only assigning a new list raises ListaMovimenti; adding or
 * removing rows is signalled by the ObservableCollection itself.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
namespace MovimentiMagazzino.Model
{
    public class DocMagazzxml : ZENRELORModel    
    {
        private ObservableCollection<ExportDocumento> listamovimenti;

        public ObservableCollection<ExportDocumento> ListaMovimenti
        {
            get
            { return listamovimenti; }
            set
            {
                listamovimenti = value;
                OnPropertyChanged("ListaMovimenti");
            }
        }
    }

    /// <summary>
    /// Plain data row with auto-properties and no change notification; its numeric fields are
    /// nullable, so any of them may be absent.
    /// </summary>
    public class ExportDocumento
    {
        public string TipoDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        public string Numerodocumento { get; set; }
        public string TipoRigo { get; set; }
        public string CodiceArticolo { get; set; }
        public string CodiceBarre { get; set; }
        public string Descrizione { get; set; }
        public string UnitaMisura { get; set; }
        public Nullable<decimal> NumeroPezzi { get; set; }
        public Nullable<decimal> Quantita { get; set; }
        public Nullable<decimal> PrezzoUnitario { get; set; }
        public Nullable<decimal> Sconto01 { get; set; }
        public Nullable<decimal> Sconto02 { get; set; }
        public Nullable<decimal> Sconto03 { get; set; }
        public Nullable<decimal> Totale { get; set; }
        public string CodiceIva { get; set; }
    }
}
