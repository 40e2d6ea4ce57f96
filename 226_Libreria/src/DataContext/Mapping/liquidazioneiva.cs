/*
 * Maps liquidazioneiva's links to aziende and studio, then fixes precision 10 and scale 2 on its
 * monetary decimal properties. Without these calls, each decimal would take the database
 * provider's default decimal mapping instead of this fixed size.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class liquidazioneiva : IEntityTypeConfiguration<Libreria.Model.liquidazioneiva>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.liquidazioneiva> modelBuilder)
        {
            // Both targets expose an inverse collection named liquidazioneiva; whether IdAzienda
            // and IdStudio are required follows from their nullability, since no IsRequired call
            // is made.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.liquidazioneiva).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.studio).WithMany(z => z.liquidazioneiva).HasForeignKey(z => z.IdStudio);
            // Precision 10 with scale 2 leaves eight digits before the decimal point, so the
            // largest storable magnitude is 99,999,999.99; an amount of 100,000,000.00 would not
            // fit the column.
            modelBuilder.Property(x => x.VariazioneImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.IvaNonVersata).HasPrecision(10, 2);
            modelBuilder.Property(x => x.CreditoDebitoAgenziaViaggi).HasPrecision(10, 2);
            modelBuilder.Property(x => x.DebitoBeniUsati).HasPrecision(10, 2);
            modelBuilder.Property(x => x.CreditoBeniUsati).HasPrecision(10, 2);
            modelBuilder.Property(x => x.RisultatoLiquidazione).HasPrecision(10, 2);
            modelBuilder.Property(x => x.InteressiLiquidazione).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoDaVersare).HasPrecision(10, 2);
            // Each cd field needs its own Property call, because HasPrecision configures one
            // column only; a new amount property added to the model but not listed here gets the
            // provider default.
            modelBuilder.Property(x => x.cd11OperazioniAttive).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd12OperazioniAttiveNonImponibili).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd13OperazioniAttiveEsenti).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd14OperazioniAttiveCessioniIntra).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd21OperazioniPassive).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd22OperazioniPassiveNonImponibili).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd23OperazioniPassiveEsenti).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd24OperazioniPassiveAcquistiIntra).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd31OroArgentoImponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd32OroArgentoImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd33RottamiImponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd34RottamiImposta).HasPrecision(10, 2);
            // CreditoDebitoPeriodo sits among the cd fields but uses the same 10,2 size as every
            // other amount in this method.
            modelBuilder.Property(x => x.CreditoDebitoPeriodo).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd4IvaEsigibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd5IvaDovuta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd15OperazioniAttiveBeniStrumentali).HasPrecision(10, 2);
            modelBuilder.Property(x => x.cd25OperazioniPassiveBeniStrumentali).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoVersato).HasPrecision(10, 2);
            modelBuilder.Property(x => x.CreditoRimborso).HasPrecision(10, 2);
            // The VP amounts run from VP2 to VP14 and follow the same 10,2 size.
            modelBuilder.Property(x => x.VP2OperazioniAttive).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP3OperazioniPassive).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP4IvaEsigibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP5IvaDetratta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP6IvaDovuta).HasPrecision(10, 2);
            // VP6 is stored in two separate columns, VP6IvaDovuta and VP6IvaCredito, each with its
            // own precision call.
            modelBuilder.Property(x => x.VP6IvaCredito).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP7DebitoPeriodoPrecedente).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP8CreditoPeriodoPrecedente).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP9CreditoAnnoPrecedente).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP10VersamentiAutoUE).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP11CreditiImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP12InteressiTrimestrali).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP13AccontoDovuto).HasPrecision(10, 2);
            modelBuilder.Property(x => x.VP14IvaDaVersare).HasPrecision(10, 2);
            // VP14 is likewise split in two, VP14IvaDaVersare and VP14IvaACredito, ending the list
            // of configured amounts.
            modelBuilder.Property(x => x.VP14IvaACredito).HasPrecision(10, 2);
        }
    }
}
