"""Module variables on the CPU's bus and the CPU's own I/O, for the CPU stand-in (tws_device.py)."""
