from Plugins import Plugin

class Hello(Plugin):
    @property
    def Name(self):
        return "Hello"

    def Execute(self):
        print("Hello from a Python plugin")
