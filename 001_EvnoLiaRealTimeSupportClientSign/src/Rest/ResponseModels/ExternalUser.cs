/*
 * Identifies a user by user name, first name and last name.
 */
namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class ExternalUser
    {
        public string UserName { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
    }
}
