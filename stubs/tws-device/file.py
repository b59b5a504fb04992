"""Configuration files of the CPU stand-in (tws_device.py): what a restart makes of a configuration sent."""
