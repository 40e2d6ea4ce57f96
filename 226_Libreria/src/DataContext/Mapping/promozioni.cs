using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a promotion to bridator company and to bridator promozioniarticoli lines, which
    /// promozioniarticoli also configures.
    /// </summary>
    public class promozioni : IEntityTypeConfiguration<Libreria.Model.promozioni>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.promozioni> modelBuilder)
        {

            modelBuilder.HasOne<Libreria.Model.aziende>(z => z.aziende).
            WithMany(z => z.promozioni).
            HasForeignKey(z => z.IdAzienda);

            modelBuilder.HasMany<Libreria.Model.promozioniarticoli>(z => z.promozioniarticoli).
            WithOne(z => z.promozioni).
            HasForeignKey(z => z.IdPromozioni);


        }
    }

}
