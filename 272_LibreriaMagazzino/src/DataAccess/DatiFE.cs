using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;

namespace LibreriaMagazzino.DataAccess
{
    /// <summary>
    /// The electronic-invoice data of a warehouse document (datife) with its linked documents
    /// (orders, contracts: datifedocumenti).
    /// </summary>
    public static class DatiFE
    {
        /// <summary>
        /// The datife with this id and its documents. No row gives an empty Datife with an empty
        /// document list.
        /// </summary>
        public static Datife GetDatiFe(int iddatife)
        {
            Datife datife = new Datife();
            datife.ListaDocumenti = new ObservableCollection<Datifedocumenti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var fe = DNROC.datife.Where(x => x.Id == iddatife).FirstOrDefault();
                if (fe == null)
                    return datife;
                fe.CopiaProprieta(datife);
                datife.ListaDocumenti = new ObservableCollection<Datifedocumenti>();
                foreach (var documento in DNROC.datifedocumenti.Where(x => x.IdDatiFE == iddatife))
                {
                    Datifedocumenti ddoc = new Datifedocumenti();
                    documento.CopiaProprieta(ddoc);
                    datife.ListaDocumenti.Add(ddoc);
                }
            }
            return datife;
        }
    }
}
