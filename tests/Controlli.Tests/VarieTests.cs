/*
 * Tests three static checks of Varie. The first tells natural persons from other subject types by
 * a type code. The second combines a length rule for each card prefix with the Luhn sum and lets
 * an empty number through. The third compares each set field of a FiltroClientiFornitori with a
 * record's values and finds the agent's customers by customer id.
 */
using System.Collections.ObjectModel;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;

namespace Controlli.Tests;

public class VarieTests
{
    [Theory]
    [InlineData("01", true)]
    [InlineData("11", false)]
    [InlineData(null, false)]
    public void PersonaFisica_knows_the_natural_person_types(string tipo, bool atteso)
    {
        Assert.Equal(atteso, Varie.PersonaFisica(tipo));
    }

    [Theory]
    [InlineData("4111111111111111", true)]   // Visa, 16 digits
    [InlineData("5555555555554444", true)]   // MasterCard
    [InlineData("378282246310005", true)]    // American Express
    [InlineData("", true)]                   // no number
    [InlineData("4111111111111112", false)]  // Luhn sum wrong
    [InlineData("41111111111111", false)]    // Visa of 14 digits
    [InlineData("37828224631000", false)]    // American Express of 14 digits
    [InlineData("4111-11111111111", false)]  // not a digit
    public void ControlloCartaCredito_checks_length_and_Luhn_sum(string numero, bool atteso)
    {
        // For 4111111111111111, the eight digits doubled from the right give 7×2+8=22 and the
        // other eight 1s give 8, a total of 30, a multiple of ten; ending the number in 2 makes
        // 31.
        Assert.Equal(atteso, Varie.ControlloCartaCredito(numero));
    }

    [Fact]
    public void ControlloFiltriClifor_passes_a_record_that_meets_every_filter()
    {
        var filtri = new FiltroClientiFornitori { Zona = "N", Nazione = "IT", IdRegione = 9, IdProvincia = 50, IdSettoreAttivita = 3, IdAgente = 1 };
        var clienti = new ObservableCollection<Agenticlifor> { new Agenticlifor { IdAgenti = 1, IdClifor = 77 } };

        Assert.True(Varie.ControlloFiltriClifor(filtri, "N", "IT", 9, 50, 3, 77, clienti));
    }

    [Theory]
    [InlineData("S", "IT", (short)9, 77)]    // other zone
    [InlineData("N", "FR", (short)9, 77)]    // other country
    [InlineData("N", "IT", null, 77)]        // region filter against a record without region
    [InlineData("N", "IT", (short)9, 78)]    // customer not among the agent's
    public void ControlloFiltriClifor_refuses_a_record_that_misses_a_filter(string zona, string nazione, short? idregione, int idclifor)
    {
        // This filter leaves province and sector unset, so the record's null province and sector
        // don't affect the result; each case breaks one of the remaining filters.
        var filtri = new FiltroClientiFornitori { Zona = "N", Nazione = "IT", IdRegione = 9, IdAgente = 1 };
        var clienti = new ObservableCollection<Agenticlifor> { new Agenticlifor { IdAgenti = 1, IdClifor = 77 } };

        Assert.False(Varie.ControlloFiltriClifor(filtri, zona, nazione, idregione, null, null, idclifor, clienti));
    }

    [Fact]
    public void ControlloFiltriClifor_ignores_filters_left_empty()
    {
        // IdAgente is set but the customer list is null and every other filter is empty, and the
        // record still passes.
        Assert.True(Varie.ControlloFiltriClifor(new FiltroClientiFornitori { IdAgente = 1 }, null, null, null, null, null, 5, null));
    }
}
