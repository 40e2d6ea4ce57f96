using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a trade union to bridator profiles and to the payslips that reference it through
    /// IdSindacato.
    /// </summary>
    public class sindacati : IEntityTypeConfiguration<Model.sindacati>
    {
        public void Configure(EntityTypeBuilder<Model.sindacati> modelBuilder)
        {
            // This link is also declared from the profile side; both declarations must keep the
            // same navigations and key.
            modelBuilder.HasMany(z => z.sindacatiprofili)
                .WithOne(z => z.sindacati)
                .HasForeignKey(z => z.IdSindacato);

            modelBuilder.HasMany(z => z.cedolini)
                .WithOne(z => z.sindacati)
                .HasForeignKey(z => z.IdSindacato);
        }
    }

}
