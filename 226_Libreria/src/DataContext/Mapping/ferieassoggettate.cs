/*
 * Maps ferieassoggettate between its parent rapportilavoro and its child ferieassoggettateutilizzo
 * rows, and fixes the precision of its quantity, value and rate columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ferieassoggettate : IEntityTypeConfiguration<Model.ferieassoggettate>
    {
        public void Configure(EntityTypeBuilder<Model.ferieassoggettate> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.rapportilavoro)
                .WithMany(z => z.ferieassoggettate)
                .HasForeignKey(z => z.IdRapportoLavoro);

            // The same link is declared from the other end in ferieassoggettateutilizzo with
            // IdFerieAssoggettate; keep both declarations in step when changing the key.
            modelBuilder
               .HasMany(z => z.ferieassoggettateutilizzo)
               .WithOne(z => z.ferieassoggettate)
               .HasForeignKey(z => z.IdFerieAssoggettate);

            modelBuilder.Property(x => x.Quantita).HasPrecision(5, 2);
            modelBuilder.Property(x => x.ValoreUnitario).HasPrecision(5, 2);
            // Both rates are (4, 2), so 99.99 is the largest storable aliquota.
            modelBuilder.Property(x => x.AliquotaTotale).HasPrecision(4, 2);
            modelBuilder.Property(x => x.AliquotaDipendente).HasPrecision(4, 2);
        }
    }
}
