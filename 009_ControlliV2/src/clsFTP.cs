/*
 * Declares a class whose only member is an empty parameterless constructor.
 */
using System.Net.Sockets;

namespace ControlliV2 {
	class clsFTP {
		public clsFTP() {}
	}
}
