/*
 * A created or listed project: every NuovoProgetto field plus its integer Id.
 */
namespace CyveVel.Model
{
    public class Progetto : NuovoProgetto
    {
        public int Id { get; set; }
    }

}
