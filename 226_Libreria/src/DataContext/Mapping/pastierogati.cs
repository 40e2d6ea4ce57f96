/*
 * Ties each pastierogati row to a strutturericettive parent and a tipologiapasti parent. No
 * OnDelete is set, so EF Core's default delete behaviour applies, chosen by whether each key is
 * nullable.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class pastierogati :
        IEntityTypeConfiguration<Libreria.Model.pastierogati>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pastierogati> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.strutturericettive)
                .WithMany( z => z.pastierogati)
                .HasForeignKey( z => z.IdStrutturaRicettiva);

            modelBuilder
                .HasOne( z => z.tipologiapasti)
                .WithMany( z => z.pastierogati)
                .HasForeignKey( z => z.IdTipologiaPasti);
        }
    }
}
