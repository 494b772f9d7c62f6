# Stand-in for the download server, not the real one: zips the placeholder folder
# Server_Manager/ beside this file and serves it as /Server_Manager.zip on 127.0.0.1 port 80.
import functools, http.server, os, shutil, tempfile

here = os.path.dirname(os.path.abspath(__file__))
served = tempfile.mkdtemp()
shutil.make_archive(os.path.join(served, "Server_Manager"), "zip", os.path.join(here, "Server_Manager"))
handler = functools.partial(http.server.SimpleHTTPRequestHandler, directory=served)
http.server.ThreadingHTTPServer(("127.0.0.1", 80), handler).serve_forever()
