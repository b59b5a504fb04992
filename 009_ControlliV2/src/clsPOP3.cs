/*
 * Declares a class with only an empty parameterless constructor and no other members.
 */
namespace ControlliV2 {
	class clsPOP3 {
		public clsPOP3() {}
	}
}
