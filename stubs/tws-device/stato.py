"""TWS and PLC status, clock and address settings of the CPU stand-in (tws_device.py)."""
