/*
 * Links an IdRapportiLavoroRatei to an IdCedolini with an amount ImportoRata, as a bindable model
 * whose setters write the backing field and then call OnPropertyChanged with the property's name.
 */
namespace CalcoliMensili.Model;

using Libreria;

public class Cedoliniratei : ZENRELORModel
{
    private int id;

    private int idrapportilavororatei;

    private int idcedolini;

    /// <summary>
    /// Every field is non-nullable, so a new instance reads 0 for both ids and for the amount. A
    /// stored 0 cannot be told apart from a value that was never set.
    /// </summary>
    private decimal importorata;

    public int Id
    {
        get
        {
            return this.id;
        }
        set
        {
            this.id = value;
            this.OnPropertyChanged(nameof(this.Id));
        }
    }

    public int IdRapportiLavoroRatei
    {
        get
        {
            return this.idrapportilavororatei;
        }
        set
        {
            this.idrapportilavororatei = value;
            this.OnPropertyChanged(nameof(this.IdRapportiLavoroRatei));
        }
    }

    public int IdCedolini
    {
        get
        {
            return this.idcedolini;
        }
        set
        {
            this.idcedolini = value;
            this.OnPropertyChanged(nameof(this.IdCedolini));
        }
    }

    /// <summary>
    /// Unlike the amount properties in the other row classes, ImportoRata carries no digit
    /// attributes and accepts any decimal, including negative values.
    /// </summary>
    public decimal ImportoRata
    {
        get
        {
            return this.importorata;
        }
        set
        {
            this.importorata = value;
            this.OnPropertyChanged(nameof(this.ImportoRata));
        }
    }
}
