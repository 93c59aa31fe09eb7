/*
 * Holds one directory account's email, first and last name and alias list, as filled by the
 * AdUtils lookups. Every field starts empty rather than null, so an unmatched lookup returns empty
 * strings and an empty list.
 */
using System.Collections.Generic;

namespace Welrarel.ActiveDirectory {
    public class UserInfo {

        string email = "";
        string firstName = "";
        string lastName = "";
        List<string> addresses = new List<string>();

        public UserInfo() {
            
        }

        public string Email {
            get { return email; }
            set { this.email = value; }
        }

        public string FirstName {
            get { return firstName; }
            set { this.firstName = value; }
        }

        public string LastName {
            get { return lastName; }
            set { this.lastName = value; }
        }
        /// <summary>
        /// The getter hands out the list itself, so callers can change it in place.
        /// </summary>
        public List<string> Addresses {
            get { return addresses; }
            set { this.addresses = value; }
        }
    }
}
