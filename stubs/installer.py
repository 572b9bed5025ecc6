#!/usr/bin/env python3
"""Stand-in for the Windows installer of the server part.

It does what the installer does before the programs run: writes the Server key's FilePath (the
install folder), UNCServerPath and InstallComplete=True into Mono's registry (the folder that
MONO_REGISTRY_PATH names, else /etc/mono/registry), and creates <FilePath>/data/ToClient with an
empty MeterIgnore.in, data/FromClient and data/Processed. The programs spell some of these names
in other cases (Data, toClient, meterignore.in), which Windows does not tell apart; links under
those spellings give Mono's case-sensitive file system the same answer.

    python3 installer.py INSTALL_FOLDER [UNC_SERVER_PATH]
"""
import os, sys
import xml.etree.ElementTree as ET


def set_values(values):
    root = os.environ.get('MONO_REGISTRY_PATH') or '/etc/mono/registry'
    key = os.path.join(root, 'LocalMachine', 'software', 'welvelia', 'softmeter', 'server')
    os.makedirs(key, exist_ok=True)
    path = os.path.join(key, 'values.xml')
    tree = ET.parse(path).getroot() if os.path.exists(path) else ET.Element('values')
    for name, value in values.items():
        node = next((v for v in tree.findall('value') if v.get('name') == name), None)
        if node is None:
            node = ET.SubElement(tree, 'value', name=name, type='string')
        node.text = value
    ET.ElementTree(tree).write(path)


def main():
    folder = os.path.abspath(sys.argv[1])
    unc = sys.argv[2] if len(sys.argv) > 2 else folder
    for sub in ('ToClient', 'FromClient', 'Processed'):
        os.makedirs(os.path.join(folder, 'data', sub), exist_ok=True)
    ignore = os.path.join(folder, 'data', 'ToClient', 'MeterIgnore.in')
    if not os.path.exists(ignore):
        open(ignore, 'w').close()
    for link, target in (('Data', 'data'), ('data/toClient', 'ToClient'), ('data/ToClient/meterignore.in', 'MeterIgnore.in')):
        if not os.path.lexists(os.path.join(folder, link)):
            os.symlink(target, os.path.join(folder, link))
    set_values({'FilePath': folder, 'UNCServerPath': unc, 'InstallComplete': 'True'})


if __name__ == '__main__':
    main()
