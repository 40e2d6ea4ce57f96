/*
 * Maps each ferieassoggettateutilizzo row to both the ferieassoggettate entry it draws from and
 * the cedolini row it belongs to, each by its own foreign key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ferieassoggettateutilizzo : IEntityTypeConfiguration<Model.ferieassoggettateutilizzo>
    {
        public void Configure(EntityTypeBuilder<Model.ferieassoggettateutilizzo> modelBuilder)
        {
            modelBuilder
               .HasOne(z => z.ferieassoggettate)
               .WithMany(z => z.ferieassoggettateutilizzo)
               .HasForeignKey(z => z.IdFerieAssoggettate);

            modelBuilder
                .HasOne(z => z.cedolini)
                .WithMany(z => z.ferieassoggettateutilizzo)
                .HasForeignKey(z => z.IdCedolini);

            // Quantita matches the (5, 2) of ferieassoggettate.Quantita, up to 999.99; Contributi
            // allows up to 9999.99.
            modelBuilder.Property(x => x.Quantita).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Contributi).HasPrecision(6, 2);
        }
    }
}
