namespace ControlliV2 {
	/// <summary>
	/// Empty placeholder class: no fields and only a parameterless constructor.
	/// </summary>
	class clsSMTP {
		public clsSMTP() {}

	} // end Class
	
} // end Namespace
