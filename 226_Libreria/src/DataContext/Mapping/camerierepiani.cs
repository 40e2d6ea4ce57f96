using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class camerierepiani : IEntityTypeConfiguration<Libreria.Model.camerierepiani>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.camerierepiani> modelBuilder)
        {
            #region Navigation Property
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.camerierepiani).HasForeignKey(z => z.IdCameriera);

            // Two relationships target the same room entity, so each needs bridator own pair of
            // navigations and bridator own key, or EF cannot tell them apart.
            modelBuilder.HasOne(z => z.risorse_IdCameraInizio).WithMany(z => z.camerierepiani_IdCameraInizio).HasForeignKey(z => z.IdCameraInizio);
            // IdCameraFine closes the room range that IdCameraInizio opens; both point at rooms.
            modelBuilder.HasOne(z => z.risorse_IdCameraFine).WithMany(z => z.camerierepiani_IdCameraFine).HasForeignKey(z => z.IdCameraFine);

            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.camerierepiani).HasForeignKey(z => z.IdStrutturaRicettiva);
            #endregion;
        }
    
    }

}
