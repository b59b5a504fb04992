"""Configuration files of the CPU stand-in (tws_device.py): what a restart makes of a configuration sent.

Written from what ZNET's Config to TWS, Leggi config and Apri ZTWS ask of the device (008 AsyncOp.RegistriEConfigDaTWS/DownloadUploadConfig/ConfigToTWS.vb):
- the Z-TWS5's /config/system.xml, made when the device starts (the frame makes the device's folders: /log/conf/,
  where a configuration is sent over FTP with reconf_pending last, /home/config, the configuration in use, which
  Leggi config reads, /workspace, where a Z-TWS5's first send puts /workspace/ZnetProject/);
- a restart (TWScontrol RESTART/RESET, stato.py) takes a configuration sent with reconf_pending into /home/config and
  drops reconf_pending; what was sent stays in /log/conf/;
- readConf?stat=START|STOP: a cyber-secured CPU lets its configuration be read in /data/znet_conf from START to STOP.
A Z-MINIRTU's files (/CONFIG.znet, /setup.txt, /shm.csv, /mb.conf) are the frame's GET/PUT of the web root.
"""
import os
import shutil

from tws_device import comando

# a Z-TWS5's system settings, with no project of ZNET's yet: the nodes ZNET reads and writes (AsyncOp.isSystemXmlOK,
# updateSystemXml, updateSystemXml2)
SYSTEM_XML = '''<?xml version="1.0" encoding="utf-8"?>
<SystemConfig>
  <projectRelativePath>workspace</projectRelativePath>
  <projectName></projectName>
  <sysloghostipadr></sysloghostipadr>
  <object class="GprsModule">
    <mode>manual</mode>
    <extras>+CGDCONT=1,"IP",""</extras>
    <userName></userName>
    <password></password>
  </object>
</SystemConfig>
'''


def percorso(d, *parti):
    return os.path.join(d.radice, *parti)


def avvia(d):
    """The device's settings, and what it does of a configuration at its restarts."""
    if not os.path.exists(percorso(d, 'config', 'system.xml')):
        with open(percorso(d, 'config', 'system.xml'), 'w') as f:
            f.write(SYSTEM_XML)
    d.al_riavvio.append(riconfigura)


def riconfigura(d):
    """A configuration sent to /log/conf/ with reconf_pending becomes the one in use (/home/config)."""
    inviata = percorso(d, 'log', 'conf')
    if os.path.isfile(os.path.join(inviata, 'reconf_pending')):
        os.remove(os.path.join(inviata, 'reconf_pending'))
        shutil.copytree(inviata, percorso(d, 'home', 'config'), dirs_exist_ok=True)


@comando('readConf')
def leggi_conf(d, p):
    stat = p.get('stat', '').upper()
    lettura = percorso(d, 'data', 'znet_conf')
    if stat == 'START':
        shutil.copytree(percorso(d, 'home', 'config'), lettura, dirs_exist_ok=True)
        return 'Configuration reading started'
    if stat == 'STOP':
        shutil.rmtree(lettura, ignore_errors=True)
        return 'Configuration reading stopped'
    return 'Unknown command'
